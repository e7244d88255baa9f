' Edits signal generator list points (frequency, power, dwell and delay) in a grid, and moves them
' between user CSV files, the grid, the device's list RAM and its named list memory. Every
' conversion passes through the single ListPoinData record. Each line is split into text fields,
' parsed into numbers and flags, range-checked against apg.APSINsettings, and then either shown in
' the grid or rewritten as a normalized ';' line in a temporary file. Device commands and
' transfers are queued on apg.apc with callbacks, which refresh the RAM point count and the memory
' listbox and delete the temporary file. Each conversion pass starts with DecToBin_ResetValidity
' and ends with DecToBin_CheckValidity.
Imports System.IO
Imports System.Math

Public Class APSINListEditor

#Region "member variables"
    Private Shared NL As String = Environment.NewLine
    Public ListPow_ExtAttCrossing As Boolean
    ''' <summary>
    ''' Smallest dwell+delay sum seen in the current pass, with its zero-based row in
    ''' DwelDelMin_Line. It is reset to Double.MaxValue, so the first row that has both times
    ''' replaces it.
    ''' </summary>
    Public DwelDelMin As Double
    Public DwelDelMin_Line As Integer
    ''' <summary>
    ''' Power minimum and maximum over the rows whose power parsed. They are reset to
    ''' Double.MaxValue and Double.MinValue before each pass.
    ''' </summary>
    Public PowMin As Double
    Public PowMax As Double

    Public PoinFlash(0 To 100) As Integer
    ''' <summary>
    ''' Point count of the list in device RAM, as last set by ListRAMUpdateCb or zeroed by
    ''' ListRAMUpdate; 0 is shown as "empty".
    ''' </summary>
    Public PoinRAM As Integer

    ''' <summary>
    ''' Zero-based number of the last entry added to lbMemList during the memory list walk; the
    ''' entry shows it plus one.
    ''' </summary>
    Private ListNoCb As Integer

    Private apg As ElbeNo
    Private ProgressObj As Progress
    ''' <summary>
    ''' Path of the temporary transfer file for the transfer in progress. Each transfer handler sets
    ''' it, and each transfer callback deletes the file and sets this field to Nothing through
    ''' disposeTempRamListFile.
    ''' </summary>
    Private ramListFile As String

    ''' <summary>
    ''' Columns per point in grid order: frequency, power, dwell, delay. DecLine and every column
    ''' loop use this count.
    ''' </summary>
    Public Const LIST_COLS As Integer = 4
    Private Const ERR_CNT_MAX As Integer = 10
    ''' <summary>
    ''' Holds the error collector for DecToBin_CheckValiditycb, whose delegate receives only a
    ''' Boolean.
    ''' </summary>
    Private listerror As ListError

    ''' <summary>
    ''' Used only by Save list file; the send files always use ';', and reading accepts ';', ',' or
    ''' ':'.
    ''' </summary>
    Private csvSeperator As String = ";"
    ''' <summary>
    ''' Last memory list name received; the walk stops when the device repeats it.
    ''' </summary>
    Private oldFilename As String
    ''' <summary>
    ''' Empty, or a channel number appended to the MEM/SOUR command root, so channel 2 gives
    ''' "SOUR2:LIST:CURR:POIN?".
    ''' </summary>
    Private ChannelStr As String = ""
    Private unit_func As APSINUnitFunctions
    ''' <summary>
    ''' Whether the power column is editable; handle_show sets it from unit_func on every show.
    ''' </summary>
    Private power_column_enabled As Boolean = True

#End Region

    ''' <summary>
    ''' DecLine starts as Nothing inside the structure, so it is sized to four slots here before any
    ''' conversion writes DecLine(i). The memory list and the RAM point count are then requested
    ''' from the device.
    ''' </summary>
    Public Sub New(ByVal apgi As ElbeNo, ByRef unit_func As APSINUnitFunctions)
        InitializeComponent()
        apg = apgi
        Me.unit_func = unit_func
        power_column_enabled = True
        ReDim ListPoinData.DecLine(LIST_COLS - 1)

        Call MemListOverviewAll()
        Call ListRAMUpdate()

        ' A non-empty supplier name removes the form icon.
        If ElbeNo.GuiSupplier <> "" Then
            Me.Icon = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The base constructor runs its RAM query while ChannelStr is still empty; the channel suffix
    ''' applies only to commands issued afterwards, such as the refresh in handle_show.
    ''' </summary>
    Public Sub New(ByVal apgi As ElbeNo, ByVal channel As Integer, ByRef unit_func As APSINUnitFunctions)
        Me.New(apgi, unit_func)
        ChannelStr = channel.ToString()
    End Sub

    Private Sub APSINListEditor_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each close passes apg to busyWin.setDisableObject, and handle_show passes Nothing on the
        ' next show.
        apg.busyWin.setDisableObject(apg)
        ' Closing only hides the form, so the same instance and its fields survive. VisibleChanged
        ' refreshes everything on the next show. A modal editor is closed, so ShowDialog returns.
        e.Cancel = Not Me.Modal AndAlso e.CloseReason = CloseReason.UserClosing
        If e.Cancel Then Me.Hide()
    End Sub

    ''' <summary>
    ''' Runs on every visibility change, but only the show branch acts. It re-reads device state,
    ''' makes the power column editable only when the unit's "supported" power attribute equals 1,
    ''' and relabels every control in the current language. Without unit_func the column stays
    ''' editable.
    ''' </summary>
    Private Sub handle_show(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Call MemListOverviewAll()
            Call ListRAMUpdate()

            apg.busyWin.setDisableObject(Nothing)
            apg.busyWin.Show(apg.apc)

            power_column_enabled = True
            If Not unit_func Is Nothing Then
                power_column_enabled = CDbl(unit_func.attrVal(SettingsCategory.power_settings, "supported")) = 1
            End If

            ' The grid is emptied on every show, so its rows do not persist across hide and show.
            dgvListEdit.Rows.Clear()
            dgvListEdit.Columns(1).ReadOnly = Not power_column_enabled
            If power_column_enabled Then
                dgvListEdit.Columns(1).DefaultCellStyle.BackColor = Color.White
            Else
                dgvListEdit.Columns(1).DefaultCellStyle.BackColor = Color.LightGray
            End If

            BtnListDelAll.Text = LanguageHelper.getStringInCurrentLanguage("Delete all")
            btnListDel.Text = LanguageHelper.getStringInCurrentLanguage("Delete selected")

            btnListStor.Text = LanguageHelper.getStringInCurrentLanguage("Store")
            btnListLoad.Text = LanguageHelper.getStringInCurrentLanguage("Load")
            btnListSend.Text = LanguageHelper.getStringInCurrentLanguage("Send")
            btnListRecv.Text = LanguageHelper.getStringInCurrentLanguage("Get")

            btnListStorFile.Text = LanguageHelper.getStringInCurrentLanguage("Send")
            btnListLoadFile.Text = LanguageHelper.getStringInCurrentLanguage("Get")

            Label1.Text = LanguageHelper.getStringInCurrentLanguage("File Name")

            GroupBox1.Text = LanguageHelper.getStringInCurrentLanguage("Device List RAM")
            GroupBox2.Text = LanguageHelper.getStringInCurrentLanguage("Device List Memory")
            GroupBox3.Text = LanguageHelper.getStringInCurrentLanguage("List Editor")

            btnOkClose.Text = LanguageHelper.getStringInCurrentLanguage("OK (close)")
            btnListOpen.Text = LanguageHelper.getStringInCurrentLanguage("Open list file (*.csv)")
            btnListSave.Text = LanguageHelper.getStringInCurrentLanguage("Save list file (*.csv)")

            gbSeperator.Text = LanguageHelper.getStringInCurrentLanguage("List Seperator")

            Me.Text = LanguageHelper.getStringInCurrentLanguage("List Editor")

            Freq.HeaderText = LanguageHelper.getStringInCurrentLanguage("Frequency [Hz]")
            Pow.HeaderText = LanguageHelper.getStringInCurrentLanguage("Power [dBm]")
            Dwel.HeaderText = LanguageHelper.getStringInCurrentLanguage("Dwell (On) Time [s]")
            Del.HeaderText = LanguageHelper.getStringInCurrentLanguage("Delay (Off) Time [s]")

        End If
    End Sub

    ''' <summary>
    ''' Fills the grid from a chosen CSV file. Cancelling the dialog or getting an empty name leaves
    ''' the grid untouched. Conversion errors do not stop loading; every readable row is shown, and
    ''' the collected messages appear at the end.
    ''' </summary>
    Private Sub btnListOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListOpen.Click
        Dim le As ListError = New ListError
        Dim filename As String = ""

        If apg.opftable.ShowDialog() = Windows.Forms.DialogResult.OK Then
            filename = apg.opftable.FileName
            If filename <> "" Then
                Call UserfileToListEditor(filename, le)
            End If
        End If
        UpdateRowHeaderIndices()

        If le.hasErr() Then
            le.Show(LanguageHelper.getStringInCurrentLanguage("Error opening list data file:"))
        End If

    End Sub

    ''' <summary>
    ''' Validates the grid first and lets the user save anyway. The collector is then cleared, so
    ''' the dialog reports only write errors. The file receives the cell text as typed, joined with
    ''' csvSeperator, not the parsed numbers.
    ''' </summary>
    Private Sub btnListSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListSave.Click
        Dim le As ListError = New ListError
        Call ListEditorCheck(le)
        If (le.hasErr()) Then
            If MsgBox(le.getText(LanguageHelper.getStringInCurrentLanguage("Error in list editor data:")) + NL + NL + LanguageHelper.getStringInCurrentLanguage("Save file anyway?"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Return
            End If
        End If

        le.Clear()

        If apg.sfd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim filename As String = apg.sfd1.FileName()
            Call ListEditorToUserfile(filename, le)

            If le.hasErr() Then
                le.Show(LanguageHelper.getStringInCurrentLanguage("Error while saving list editor data:"))
            End If
        End If
    End Sub

#Region "List Editor"

    ''' <summary>
    ''' Renumbers the headers and puts 0 into the power cell of the row at e.RowIndex. When
    ''' UserfileToListEditor adds a row, LineDecToEditor overwrites that 0 with the file's power
    ''' text right afterwards.
    ''' </summary>
    Private Sub dgvListEdit_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles dgvListEdit.RowsAdded
        UpdateRowHeaderIndices()
        dgvListEdit.Rows(e.RowIndex).Cells(1).Value = CDbl(0)
    End Sub

    Private Sub dgvListEdit_RowsRemoved(ByVal sender As Object, ByVal e As DataGridViewRowsRemovedEventArgs) Handles dgvListEdit.RowsRemoved
        UpdateRowHeaderIndices()
    End Sub

    ''' <summary>
    ''' Writes 1-based numbers into the row headers, skipping the grid's new row, so row index 0
    ''' shows header 1.
    ''' </summary>
    Private Sub UpdateRowHeaderIndices()
        With dgvListEdit
            For rowIndex As Integer = 0 To .Rows.Count - 1
                Dim dgvRow As DataGridViewRow = .Rows(rowIndex)
                If (Not dgvRow.IsNewRow) Then
                    dgvRow.HeaderCell.Value = APConv.ToStr(dgvRow.Index + 1)
                End If
            Next
        End With
    End Sub

#End Region

#Region "Memory Storage and Retrieval (RAM to List Memory & List Memory to RAM)"

    ''' <summary>
    ''' Sends the STOR command with a quoted memory list name. With no selection, the typed name is
    ''' used. With a selection, the selected entry's name is used, but txtFileName must still pass
    ''' MemListFileValid. The memory list is re-read afterwards; when disconnected, nothing happens.
    ''' </summary>
    Private Sub btnListStor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListStor.Click
        If apg.apc.connected Then
            Dim index As Integer = lbMemList.SelectedIndex
            Dim filename As String
            If index < 0 Then
                If MemListFileValid(txtFileName.Text) Then
                    filename = txtFileName.Text
                Else
                    Call HandleNoValidStorageListError()
                    Exit Sub
                End If
            Else
                filename = getFilename(index)
                If Not MemListFileValid(txtFileName.Text) Then
                    Call HandleNoValidStorageListError()
                    Exit Sub
                End If
            End If

            apg.apsin_puts("MEM" + ChannelStr + ":FILE:LIST:STOR " + APConv.StrToScpiStr(filename))
            apg.busyWin.Show(apg.apc)

            Call MemListOverviewAll()
        End If
    End Sub

    ''' <summary>
    ''' Sends LOAD for the selected memory entry's name, then re-queries the RAM point count.
    ''' </summary>
    Private Sub btnListLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListLoad.Click
        Dim index As Integer = lbMemList.SelectedIndex

        If index < 0 Then
            Call HandleNoListSelectedError()
            Exit Sub
        End If

        apg.apsin_puts("MEM" + ChannelStr + ":FILE:LIST:LOAD " + APConv.StrToScpiStr(getFilename(index)))
        Call ListRAMUpdate()
        apg.busyWin.Show(apg.apc)
    End Sub

    ''' <summary>
    ''' Deletes the selected memory entry on the device and removes only that listbox item, so later
    ''' entries keep their "List n" numbers until the next walk.
    ''' </summary>
    Private Sub btnListDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListDel.Click
        Dim index As Integer = lbMemList.SelectedIndex

        If index < 0 Then
            Call HandleNoListSelectedError()
            Exit Sub
        End If

        apg.apsin_puts("MEM:FILE:LIST:DEL " + APConv.StrToScpiStr(getFilename(index)))
        lbMemList.Items.RemoveAt(index)
    End Sub

    ''' <summary>
    ''' Deletes every memory list, then re-walks the list, which shows "empty" once the device
    ''' reports no valid name.
    ''' </summary>
    Private Sub BtnListDelAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnListDelAll.Click
        apg.apsin_puts("MEM:FILE:LIST:DEL ALL")
        Call MemListOverviewAll()
    End Sub

    ''' <summary>
    ''' Rejects an empty name and the literal "(null)". MemListOverviewAllCb uses this test to
    ''' decide whether any list exists.
    ''' </summary>
    Private Function MemListFileValid(ByVal filename As String) As Boolean
        If filename = "" Then
            Return False
        ElseIf filename = "(null)" Then
            Return False
        ElseIf filename = String.Empty Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Example: PoinRAM 25 shows "25" followed by the translated "points".
    ''' </summary>
    Private Sub ListRAMOverview()
        Dim strListRam As String

        If PoinRAM = 0 Then
            strListRam = LanguageHelper.getStringInCurrentLanguage("empty")
        Else
            strListRam = APConv.ToStr(PoinRAM) + " " + LanguageHelper.getStringInCurrentLanguage("points")
        End If

        tbListRAM.Text = strListRam
    End Sub

    ''' <summary>
    ''' The count arrives later in ListRAMUpdateCb. When disconnected, only PoinRAM is zeroed here;
    ''' tbListRAM changes only through ListRAMOverview.
    ''' </summary>
    Private Sub ListRAMUpdate()
        If apg.apc.connected Then
            apg.apc.AJob(New APQUERY("SOUR" + ChannelStr + ":LIST:CURR:POIN?", AddressOf ListRAMUpdateCb))
        Else
            PoinRAM = 0
        End If
    End Sub

    Private Sub ListRAMUpdateCb(ByVal result As ViStatus, ByVal rcvString As String)
        PoinRAM = APConv.StrToI32(rcvString)
        Call ListRAMOverview()
    End Sub


    ''' <summary>
    ''' Adds the first entry and starts the NEXT chain. MemListOverviewAll passes ListNoCb as 0, so
    ''' the entry is labelled "List 1".
    ''' </summary>
    Private Sub MemListOverview(ByVal ListNo As Integer, ByVal filename As String)
        oldFilename = filename

        lbMemList.Items.Add(CStr("List" + " " + APConv.ToStr(ListNo + 1) + " - ") + """" + filename + """")
        apg.apc.AJob(New APQUERY("MEM:FILE:LIST? NEXT", AddressOf MemListOverviewCb))
    End Sub

    ''' <summary>
    ''' Each NEXT reply that differs from the previous name adds an entry and queues another NEXT. A
    ''' repeated name or a failed query ends the walk. Example: FIRST "a", NEXT "b", NEXT "b" gives
    ''' "List 1 - "a"" and "List 2 - "b"".
    ''' </summary>
    Private Sub MemListOverviewCb(ByVal result As ViStatus, ByVal rcvString As String)
        If result <> ViStatus.VI_SUCCESS Then
            Return
        End If
        Dim filename As String = APConv.ScpiStrToStr(rcvString)
        If filename <> oldFilename Then
            ListNoCb += 1
            lbMemList.Items.Add(CStr("List" + " " + APConv.ToStr(ListNoCb + 1) + " - ") + """" + filename + """")
            oldFilename = filename

            apg.apc.AJob(New APQUERY("MEM:FILE:LIST? NEXT", AddressOf MemListOverviewCb))
        End If
    End Sub

    ''' <summary>
    ''' Resets the numbering and asks for the first memory list name; when disconnected, the listbox
    ''' keeps its old contents.
    ''' </summary>
    Private Sub MemListOverviewAll()
        ListNoCb = 0
        If apg.apc.connected Then
            apg.apc.AJob(New APQUERY("MEM:FILE:LIST? FIRST", AddressOf MemListOverviewAllCb))
        End If
    End Sub

    ''' <summary>
    ''' A failed FIRST query shows an error and leaves the listbox unchanged. An invalid name leaves
    ''' a single "empty" entry, which getFilename maps to Nothing.
    ''' </summary>
    Private Sub MemListOverviewAllCb(ByVal result As ViStatus, ByVal rcvString As String)
        If result <> ViStatus.VI_SUCCESS Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Error whilst reading List Memory"))
            Return
        End If
        Dim filename As String = APConv.ScpiStrToStr(rcvString)

        If MemListFileValid(filename) Then
            lbMemList.Items.Clear()
            Call MemListOverview(ListNoCb, filename)
        Else
            lbMemList.Items.Clear()
            lbMemList.Items.Add(LanguageHelper.getStringInCurrentLanguage("empty"))
        End If
    End Sub

    ''' <summary>
    ''' Recovers a name from its listbox text. The first "-" is the one in the "List n - " prefix,
    ''' so names that contain dashes survive; for example, "List 2 - "a-b"" yields a-b. Returns
    ''' Nothing for no selection and for the "empty" placeholder.
    ''' </summary>
    Private Function getFilename(ByVal index As Integer) As String
        If index < 0 Then
            Return Nothing
        End If

        Dim listname As String = lbMemList.Items(index).ToString()

        If listname = LanguageHelper.getStringInCurrentLanguage("empty") Then
            Return Nothing
        End If

        listname = listname.Substring(listname.IndexOf("-") + 2) 'листнейм начинается после тире и пробела

        ' MemListOverview wraps names in quotes; each end is stripped only if a quote is there.
        If listname(0) = """"c Then
            listname = listname.Remove(0, 1)
        End If

        If listname(listname.Length - 1) = """"c Then
            listname = listname.Remove(listname.Length - 1, 1)
        End If

        Return listname
    End Function

    Private Sub lbMemList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lbMemList.SelectedIndexChanged
        ' With no selection, getFilename returns Nothing and the text box is emptied.
        txtFileName.Text = getFilename(lbMemList.SelectedIndex)
    End Sub


    Private Sub HandleNoListSelectedError()
        MsgBox(LanguageHelper.getStringInCurrentLanguage("Please select List Memory first!"))
    End Sub

    Private Sub HandleLoadEmptyList()
        MsgBox(LanguageHelper.getStringInCurrentLanguage("Selected List is empty!"))
    End Sub

    Private Sub HandleNoValidStorageListError()
        MsgBox(LanguageHelper.getStringInCurrentLanguage("Enter a valid new file name or select an existing list!"))
    End Sub

#End Region

#Region " Send List Member to RAM"

    ''' <summary>
    ''' Converts a user CSV file into the normalized temp file and writes it to the channel's list
    ''' RAM. Any parse or range error shows the messages, deletes the temp file and sends nothing.
    ''' Otherwise the progress window stays open until ListSendCb runs.
    ''' </summary>
    Public Sub ListSendFileToRam(ByVal filename As String)
        If Not apg.apc.connected Then
            apg.connectionerror()
            Exit Sub
        End If

        Dim le As ListError = New ListError()
        ramListFile = getTempRamListFile()
        UserfileToSendfile(filename, ramListFile, le)

        If le.hasErr() Then
            le.Show(LanguageHelper.getStringInCurrentLanguage("Error in list file:"))
            Call disposeTempRamListFile(ramListFile)
            Exit Sub
        End If

        ProgressObj = New Progress
        apg.sweepwin.Show(ProgressObj, FILEDIR.SEND)
        apg.apc.AJob(New APWRITEBD("MEM" + ChannelStr + ":FILE:LIST:WRITE", AddressOf ListSendCb, ramListFile))
    End Sub

    ''' <summary>
    ''' Same path as ListSendFileToRam, but the normalized temp file is built from the grid rows
    ''' instead of a user file.
    ''' </summary>
    Private Sub btnListSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListSend.Click
        If Not apg.apc.connected Then
            apg.connectionerror()
            Exit Sub
        End If

        Dim le As ListError = New ListError()
        ramListFile = getTempRamListFile()
        ListEditorToSendfile(ramListFile, le)

        If le.hasErr() Then
            le.Show(LanguageHelper.getStringInCurrentLanguage("Error in list editor data:"))
            Call disposeTempRamListFile(ramListFile)
            Exit Sub
        End If

        ProgressObj = New Progress
        apg.sweepwin.Show(ProgressObj, FILEDIR.SEND)
        apg.apc.AJob(New APWRITEBD("MEM" + ChannelStr + ":FILE:LIST:WRITE", AddressOf ListSendCb, ramListFile))
    End Sub

    ''' <summary>
    ''' Called when the binary write ends, whatever its status. It closes the progress window,
    ''' deletes the temp file and re-reads the RAM point count.
    ''' </summary>
    Private Sub ListSendCb(ByVal status As ViStatus)
        apg.sweepwin.Hide()
        Call disposeTempRamListFile(ramListFile)
        ProgressObj = Nothing

        Call ListRAMUpdate()
    End Sub

#End Region

#Region " Send File to List Memory"

    ''' <summary>
    ''' Same conversion as ListSendFileToRam, but writes to list memory under the given filename
    ''' string, quoted with StrToScpiStr, with no channel suffix.
    ''' </summary>
    Public Sub ListSendFileToMem(ByVal filename As String)
        If Not apg.apc.connected Then
            apg.connectionerror()
            Exit Sub
        End If

        Dim le As ListError = New ListError()
        ramListFile = getTempRamListFile()
        UserfileToSendfile(filename, ramListFile, le)

        If le.hasErr() Then
            le.Show(LanguageHelper.getStringInCurrentLanguage("Error in list file:"))
            Call disposeTempRamListFile(ramListFile)
            Exit Sub
        End If

        ProgressObj = New Progress
        apg.sweepwin.Show(ProgressObj, FILEDIR.SEND)
        apg.apc.AJob(New APWRITEBD("MEM:FILE:LIST:WRITE " + APConv.StrToScpiStr(filename), AddressOf ListSendMemCb, ramListFile))
    End Sub

    ''' <summary>
    ''' Writes the grid to list memory, choosing the name as btnListStor_Click does. Names are
    ''' checked before the temp file is created, so a rejected name leaves no file behind.
    ''' </summary>
    Private Sub btnListStorFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListStorFile.Click
        If Not apg.apc.connected Then
            apg.connectionerror()
            Exit Sub
        End If

        Dim le As ListError = New ListError()
        Dim index As Integer = lbMemList.SelectedIndex
        Dim filename As String
        If index < 0 Then
            If MemListFileValid(txtFileName.Text) Then
                filename = txtFileName.Text
            Else
                Call HandleNoValidStorageListError()
                Exit Sub
            End If
        Else
            filename = getFilename(index)
            If Not MemListFileValid(txtFileName.Text) Then
                Call HandleNoValidStorageListError()
                Exit Sub
            End If
        End If

        ramListFile = getTempRamListFile()
        ListEditorToSendfile(ramListFile, le)

        If le.hasErr() Then
            le.Show(LanguageHelper.getStringInCurrentLanguage("Error in list editor data:"))
            Call disposeTempRamListFile(ramListFile)
            Exit Sub
        End If


        ProgressObj = New Progress
        apg.sweepwin.Show(ProgressObj, FILEDIR.SEND)
        apg.apc.AJob(New APWRITEBD("MEM:FILE:LIST:WRITE " + APConv.StrToScpiStr(filename), AddressOf ListSendMemCb, ramListFile))
    End Sub

    ''' <summary>
    ''' Refreshes both the RAM count and the memory list, since the write may have created a new
    ''' entry.
    ''' </summary>
    Private Sub ListSendMemCb(ByVal status As ViStatus)
        apg.sweepwin.Hide()
        Call disposeTempRamListFile(ramListFile)
        ProgressObj = Nothing

        Call ListRAMUpdate()
        Call MemListOverviewAll()
    End Sub

#End Region

#Region "Receive List from RAM"

    ''' <summary>
    ''' Reads the channel's list RAM into the temp file; ListRecvCb then loads it into the grid.
    ''' </summary>
    Private Sub btnListRecv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListRecv.Click
        If Not apg.apc.connected Then
            apg.connectionerror()
            Exit Sub
        End If

        ramListFile = getTempRamListFile()

        ProgressObj = New Progress
        apg.sweepwin.Show(ProgressObj, FILEDIR.RECEIVE)
        apg.apc.AJob(New APREADBD("MEM" + ChannelStr + ":FILE:LIST:READ?", AddressOf ListRecvCb, ramListFile))

    End Sub

    ''' <summary>
    ''' On success the temp file replaces the grid's rows. A timeout closes the progress window
    ''' without a message, and any other failure shows the status code. The temp file is deleted in
    ''' every case.
    ''' </summary>
    Private Sub ListRecvCb(ByVal result As ViStatus)

        If result = ViStatus.VI_SUCCESS Then
            Dim le As ListError = New ListError
            Call UserfileToListEditor(ramListFile, le)
            apg.sweepwin.Hide()
        Else
            apg.sweepwin.Hide()
            If result <> ViStatus.VI_ERROR_TMO Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error receiving List") + " - " + APConv.ToStr(result), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("SIGNAL GENERATOR error"))
            End If
        End If

        Call disposeTempRamListFile(ramListFile)
        ProgressObj = Nothing
    End Sub

#End Region

#Region "Receive List from List Memory"

    ''' <summary>
    ''' Reads the selected memory list into the temp file; ListRecvMemCb handles it the same way
    ''' ListRecvCb does.
    ''' </summary>
    Private Sub btnListLoadFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListLoadFile.Click
        If Not apg.apc.connected Then
            apg.connectionerror()
            Exit Sub
        End If

        Dim index As Integer = lbMemList.SelectedIndex

        If index < 0 Then
            Call HandleNoListSelectedError()
            Exit Sub
        End If

        ramListFile = getTempRamListFile()

        ProgressObj = New Progress
        apg.sweepwin.Show(ProgressObj, FILEDIR.RECEIVE)
        apg.apc.AJob(New APREADBD("MEM:FILE:LIST:READ? " + APConv.StrToScpiStr(getFilename(index)), AddressOf ListRecvMemCb, ramListFile))

    End Sub

    Private Sub ListRecvMemCb(ByVal result As ViStatus)
        If result = ViStatus.VI_SUCCESS Then
            Dim le As ListError = New ListError
            Call UserfileToListEditor(ramListFile, le)
            apg.sweepwin.Hide()
        Else
            apg.sweepwin.Hide()
            If result <> ViStatus.VI_ERROR_TMO Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error receiving List") + " - " + APConv.ToStr(result), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("SIGNAL GENERATOR error"))
            End If
        End If

        Call disposeTempRamListFile(ramListFile)
        ProgressObj = Nothing
    End Sub

#End Region

#Region "helper methods: file I/O conversions and checks"

    ''' <summary>
    ''' Cursor record that every conversion step shares through the single ListPoinData field.
    ''' DecLine holds the four fields as text and Freq, Pow, Dwel and Del hold their parsed values.
    ''' The Has flags record whether each parse succeeded, CsvLine holds the current text line and
    ''' Row the zero-based row.
    ''' </summary>
    Public Structure LIST_POIN_DATA
        Public DecLine() As String
        Public CsvLine As String
        Public Row As Integer

        Public Freq As Double
        Public Pow As Double
        Public LastPow As Double
        Public Dwel As Double
        Public Del As Double

        Public HasFreq As Boolean    'Has frequency setting 
        Public HasPow As Boolean     'Has power setting 
        Public HasDwel As Boolean    'Has dwel time setting 
        Public HasDel As Boolean     'Has delay time setting
    End Structure

    ''' <summary>
    ''' Bit flags for the four columns, used to collect the fields that failed to parse. ALL is 1 Or
    ''' 2 Or 4 Or 8 = 15; for example, a bad power and a bad delay give 2 Or 8 = 10.
    ''' </summary>
    Public Enum LPD_MEMBERS
        NONE = 0
        ALL = 15
        FREQ = 1
        POW = 2
        DWEL = 4
        DEL = 8
    End Enum
    Private ListPoinData As LIST_POIN_DATA

    ''' <summary>
    ''' Validation-only pass over the grid that writes nothing. The last grid row is left out (Count
    ''' - 1), so a grid holding only that row counts as having no data.
    ''' </summary>
    Private Sub ListEditorCheck(ByVal le As ListError)
        Dim PoinEditor As Integer

        PoinEditor = dgvListEdit.Rows.Count() - 1
        If PoinEditor <= 0 Then
            le.Add(LanguageHelper.getStringInCurrentLanguage("No data in list editor!"))
            Exit Sub
        End If

        Call DecToBin_ResetValidity()
        With ListPoinData
            For .Row = 0 To PoinEditor - 1
                Call LineEditorToDec(ListPoinData)
                Call LineDecToBin(le)
            Next
        End With
        Call DecToBin_CheckValidity(le)
    End Sub

    ''' <summary>
    ''' Streams a user file line by line: split, parse and check, then rewrite from the parsed
    ''' values with ';'. Lines with errors are still written, so callers check le before sending. An
    ''' I/O exception adds one message and ends the pass without DecToBin_CheckValidity.
    ''' </summary>
    Private Sub UserfileToSendfile(ByVal Userfile As String, ByVal Sendfile As String, ByVal le As ListError)
        Try
            Using sr As New StreamReader(Userfile)
                Using sw As New StreamWriter(Sendfile)
                    ListPoinData.Row = 0
                    Call DecToBin_ResetValidity()
                    While True
                        ListPoinData.CsvLine = sr.ReadLine
                        If (ListPoinData.CsvLine Is Nothing) Then
                            Exit While
                        End If
                        Call LineCsvToDec(ListPoinData)
                        Call LineDecToBin(le)
                        Call LineBinToCsv(ListPoinData)
                        sw.WriteLine(ListPoinData.CsvLine)
                        ListPoinData.Row += 1
                    End While
                    sw.Close()
                    Call DecToBin_CheckValidity(le)
                End Using
                sr.Close()
            End Using
        Catch exc As Exception
            le.Add(LanguageHelper.getStringInCurrentLanguage("Error accessing list file:") + Environment.NewLine + exc.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the grid with the file's rows, one row per line, showing the raw field text rather
    ''' than reformatted numbers. Parsing still runs, to collect errors.
    ''' </summary>
    Private Sub UserfileToListEditor(ByVal filename As String, ByVal le As ListError)

        Try
            Using sr As New StreamReader(filename)
                dgvListEdit.Rows.Clear()
                ListPoinData.Row = 0
                Call DecToBin_ResetValidity()
                While True
                    ListPoinData.CsvLine = sr.ReadLine
                    If (ListPoinData.CsvLine Is Nothing) Then
                        Exit While
                    End If
                    dgvListEdit.Rows.Add()
                    Call LineCsvToDec(ListPoinData)
                    Call LineDecToBin(le)
                    Call LineDecToEditor(ListPoinData)
                    ListPoinData.Row += 1
                End While
                sr.Close()
                Call DecToBin_CheckValidity(le)
            End Using
        Catch exc As Exception
            le.Add(LanguageHelper.getStringInCurrentLanguage("Error accessing list file:") + Environment.NewLine + exc.Message)
        End Try

        UpdateRowHeaderIndices()
    End Sub

    ''' <summary>
    ''' Writes the grid as a normalized send file. As in ListEditorCheck, the last grid row is
    ''' excluded, and an empty grid is reported before any file is created.
    ''' </summary>
    Private Sub ListEditorToSendfile(ByVal filename As String, ByVal le As ListError)
        Dim PoinEditor As Integer

        PoinEditor = dgvListEdit.Rows.Count() - 1
        If PoinEditor <= 0 Then
            le.Add(LanguageHelper.getStringInCurrentLanguage("No data in list editor!"))
            Exit Sub
        End If

        Try
            Using sw As New StreamWriter(filename)
                Call DecToBin_ResetValidity()
                With ListPoinData
                    For .Row = 0 To PoinEditor - 1
                        Call LineEditorToDec(ListPoinData)
                        Call LineDecToBin(le)
                        Call LineBinToCsv(ListPoinData)
                        sw.WriteLine(ListPoinData.CsvLine)
                    Next
                End With
                sw.Close()
                Call DecToBin_CheckValidity(le)
            End Using
        Catch exc As Exception
            le.Add(LanguageHelper.getStringInCurrentLanguage("Error accessing list file:") + Environment.NewLine + exc.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the cell text unchanged with csvSeperator, without parsing or range checks.
    ''' </summary>
    Private Sub ListEditorToUserfile(ByVal filename As String, ByVal le As ListError)
        Dim PoinEditor As Integer

        Try
            Using sw As New StreamWriter(filename)
                PoinEditor = dgvListEdit.Rows.Count() - 1
                With ListPoinData
                    For .Row = 0 To PoinEditor - 1
                        Call LineEditorToDec(ListPoinData)
                        Call LineDecToStorecsv(ListPoinData)
                        sw.WriteLine(ListPoinData.CsvLine)
                    Next
                End With
                sw.Close()
            End Using
        Catch exc As Exception
            le.Add(LanguageHelper.getStringInCurrentLanguage("Error accessing list file:") + Environment.NewLine + exc.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Splits a line into DecLine. The separator is chosen by presence anywhere in the line: ':'
    ''' wins over ',', and ',' over ';'. For example, "1e9;5,5;0.1;0.1" is split on commas into
    ''' "1e9;5" and "5;0.1;0.1". Fields beyond four are dropped and missing ones are set to Nothing,
    ''' so "100;5" gives {"100","5",Nothing,Nothing}.
    ''' </summary>
    Private Sub LineCsvToDec(ByRef LPD As APSINListEditor.LIST_POIN_DATA)
        Dim separator() As Char
        Dim argv() As String
        Dim argc As Integer
        Dim i As Integer

        separator = ";"
        If LPD.CsvLine.Contains(",") Then separator = ","
        If LPD.CsvLine.Contains(":") Then separator = ":"

        argv = LPD.CsvLine.Split(separator)
        argc = LIST_COLS
        argc = Min(argv.Length, argc)
        For i = 0 To argc - 1
            LPD.DecLine(i) = argv(i)
        Next
        For i = argc To LIST_COLS - 1
            LPD.DecLine(i) = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Works on the ListPoinData field, reading grid row ListPoinData.Row. A cell read that throws
    ''' leaves Nothing in that slot.
    ''' </summary>
    Private Sub LineEditorToDec(ByRef LPD As APSINListEditor.LIST_POIN_DATA)
        For i As Integer = 0 To LIST_COLS - 1
            Try
                ListPoinData.DecLine(i) = dgvListEdit.Item(i, ListPoinData.Row).Value
            Catch exc As Exception
                ListPoinData.DecLine(i) = Nothing
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Writes DecLine into grid row LPD.Row. The row must already exist; UserfileToListEditor adds
    ''' it just before this call.
    ''' </summary>
    Private Sub LineDecToEditor(ByRef LPD As APSINListEditor.LIST_POIN_DATA)
        For i As Integer = 0 To LIST_COLS - 1
            dgvListEdit.Item(i, LPD.Row).Value = LPD.DecLine(i)
        Next
    End Sub

    ''' <summary>
    ''' Parses the four fields of the current row and flags the ones that fail, range-checks those
    ''' that parsed, and then reports all unparsed fields in one message. Power extremes and the
    ''' smallest dwell+delay sum carry over across rows; for example, rows with 0.01+0.005 and
    ''' 0.002+0.001 leave DwelDelMin at 0.003 with the second row's index.
    ''' </summary>
    Private Sub LineDecToBin(ByRef le As ListError)
        Dim errMember As LPD_MEMBERS

        errMember = LPD_MEMBERS.NONE
        'определяем наличие аргументов
        ListPoinData.HasFreq = APConv.TryStrToD(ListPoinData.DecLine(0), ListPoinData.Freq)
        If Not ListPoinData.HasFreq Then errMember = errMember Or LPD_MEMBERS.FREQ
        ListPoinData.HasPow = APConv.TryStrToD(ListPoinData.DecLine(1), ListPoinData.Pow)
        If Not ListPoinData.HasPow Then
            errMember = errMember Or LPD_MEMBERS.POW
        Else
            PowMax = CDbl(Max(PowMax, ListPoinData.Pow))
            PowMin = CDbl(Min(PowMin, ListPoinData.Pow))
        End If

        ListPoinData.HasDwel = APConv.TryStrToD(ListPoinData.DecLine(2), ListPoinData.Dwel)
        If Not ListPoinData.HasDwel Then errMember = errMember Or LPD_MEMBERS.DWEL
        ListPoinData.HasDel = APConv.TryStrToD(ListPoinData.DecLine(3), ListPoinData.Del)
        If Not ListPoinData.HasDel Then errMember = errMember Or LPD_MEMBERS.DEL

        Call LineBin_CheckValidity(le)

        If errMember <> LPD_MEMBERS.NONE Then
            le.Add(LineErrorMsg(errMember, ListPoinData.Row))
        End If

        'Ermittlung minimaler Dwell+Delay Time
        If ListPoinData.HasDel And ListPoinData.HasDwel Then
            Dim ASum As Double
            ASum = ListPoinData.Dwel + ListPoinData.Del
            If ASum < DwelDelMin Then
                DwelDelMin = ASum
                DwelDelMin_Line = ListPoinData.Row
            End If
        End If

    End Sub

    ''' <summary>
    ''' Compares each parsed value with the limits in apg.APSINsettings.range_settings; at most one
    ''' of too high or too low applies per value, and unparsed values are skipped. Dwell plus delay
    ''' is checked against DWEL_DEL_MIN only when both times parsed.
    ''' </summary>
    Private Sub LineBin_CheckValidity(ByRef le As ListError)
        Dim msg As String = ""
        If ListPoinData.HasFreq Then
            If ListPoinData.Freq > apg.APSINsettings.range_settings.FREQ_MAX Then
                AddLineErrorMsg(le, LanguageHelper.getStringInCurrentLanguage("frequency setting too high, max.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.FREQ_MAX) + " " + LanguageHelper.getStringInCurrentLanguage("Hz"))
            ElseIf ListPoinData.Freq < apg.APSINsettings.range_settings.FREQ_MIN Then
                AddLineErrorMsg(le, LanguageHelper.getStringInCurrentLanguage("frequency setting too low, min.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.FREQ_MIN) + " " + LanguageHelper.getStringInCurrentLanguage("Hz"))
            End If
        End If

        If ListPoinData.HasPow Then
            If ListPoinData.Pow > apg.APSINsettings.range_settings.POW_MAX Then
                AddLineErrorMsg(le, LanguageHelper.getStringInCurrentLanguage("power setting too high, max.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.POW_MAX) + " " + LanguageHelper.getStringInCurrentLanguage("dBm"))
            ElseIf ListPoinData.Pow < apg.APSINsettings.range_settings.POW_MIN Then
                AddLineErrorMsg(le, LanguageHelper.getStringInCurrentLanguage("power setting too low, min.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.POW_MIN) + " " + LanguageHelper.getStringInCurrentLanguage("dBm"))
            End If
        End If

        If ListPoinData.HasDwel Then
            If ListPoinData.Dwel > apg.APSINsettings.range_settings.DWEL_MAX Then
                AddLineErrorMsg(le, LanguageHelper.getStringInCurrentLanguage("dwell time setting too long, max.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.DWEL_MAX) + " " + LanguageHelper.getStringInCurrentLanguage("s"))
            ElseIf ListPoinData.Dwel < apg.APSINsettings.range_settings.DWEL_MIN Then
                AddLineErrorMsg(le, LanguageHelper.getStringInCurrentLanguage("dwell time setting too short, min.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.DWEL_MIN) + " " + LanguageHelper.getStringInCurrentLanguage("s"))
            End If
        End If

        If ListPoinData.HasDel Then
            If ListPoinData.Del > apg.APSINsettings.range_settings.DEL_MAX Then
                AddLineErrorMsg(le, LanguageHelper.getStringInCurrentLanguage("delay time setting too long, max.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.DEL_MAX) + " " + LanguageHelper.getStringInCurrentLanguage("s"))
            ElseIf ListPoinData.Del < apg.APSINsettings.range_settings.DEL_MIN Then
                AddLineErrorMsg(le, LanguageHelper.getStringInCurrentLanguage("delay time setting too short, min.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.DEL_MIN) + " " + LanguageHelper.getStringInCurrentLanguage("s"))
            End If
        End If

        If ListPoinData.HasDwel And ListPoinData.HasDel Then
            If ListPoinData.Dwel + ListPoinData.Del < apg.APSINsettings.range_settings.DWEL_DEL_MIN Then
                AddLineErrorMsg(le, LanguageHelper.getStringInCurrentLanguage("dwell+delay time setting too short, min.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.DWEL_DEL_MIN) + " " + LanguageHelper.getStringInCurrentLanguage("s"))
            End If
        End If

        If msg <> "" Then
            msg = msg + " in line " + APConv.ToStr(ListPoinData.Row + 1)
            le.Add(msg)
        End If
    End Sub

    Private Sub AddLineErrorMsg(ByRef le As ListError, ByVal msg As String)
        If msg Is Nothing Then
            Exit Sub
        End If
        If msg <> "" Then
            msg = msg + " " + LanguageHelper.getStringInCurrentLanguage("in line") + " " + APConv.ToStr(ListPoinData.Row + 1)
            le.Add(msg)
        End If
    End Sub

    Private Function LineErrorMsg(ByVal errMember As LPD_MEMBERS, ByVal line As Integer) As String
        Dim res As String
        Dim hasMember As Boolean

        res = LanguageHelper.getStringInCurrentLanguage("invalid") + " "
        hasMember = False
        If (errMember And LPD_MEMBERS.FREQ) <> 0 Then
            res = res + LanguageHelper.getStringInCurrentLanguage("frequency")
            hasMember = True
        End If
        If (errMember And LPD_MEMBERS.POW) <> 0 Then
            If hasMember Then res = res + ", "
            res = res + LanguageHelper.getStringInCurrentLanguage("power")
            hasMember = True
        End If
        If (errMember And LPD_MEMBERS.DWEL) <> 0 Then
            If hasMember Then res = res + ", "
            res = res + LanguageHelper.getStringInCurrentLanguage("dwell (on) time")
            hasMember = True
        End If
        If (errMember And LPD_MEMBERS.DEL) <> 0 Then
            If hasMember Then res = res + ", "
            res = res + LanguageHelper.getStringInCurrentLanguage("delay (off) time")
            hasMember = True
        End If

        res = res + " " + LanguageHelper.getStringInCurrentLanguage("in line") + " " + APConv.ToStr(line + 1) + ""

        Return res
    End Function

    Private Sub LineDecToStorecsv(ByRef LPD As APSINListEditor.LIST_POIN_DATA)
        ' Nothing fields join as empty text, so a row holding only "100" in the frequency column,
        ' saved with ';', gives "100;;;".
        LPD.CsvLine = LPD.DecLine(0) + csvSeperator + LPD.DecLine(1) + csvSeperator + LPD.DecLine(2) + csvSeperator + LPD.DecLine(3)
    End Sub

    ''' <summary>
    ''' Rebuilds a line from the parsed values in fixed order, with ';' after each of the first
    ''' three slots and none after delay. An unparsed field leaves its slot empty: frequency, dwell
    ''' and delay without power give "f;;d;l", and a missing delay leaves a trailing ';'.
    ''' </summary>
    Private Sub LineBinToCsv(ByRef LPD As APSINListEditor.LIST_POIN_DATA)
        LPD.CsvLine = ""

        Dim sep As String = ";"

        If LPD.HasFreq Then
            LPD.CsvLine = LPD.CsvLine + APConv.ToStr(LPD.Freq) + sep
        Else
            LPD.CsvLine = LPD.CsvLine + sep
        End If

        If LPD.HasPow Then
            LPD.CsvLine = LPD.CsvLine + APConv.ToStr(LPD.Pow) + sep
        Else
            LPD.CsvLine = LPD.CsvLine + sep
        End If

        If LPD.HasDwel Then
            LPD.CsvLine = LPD.CsvLine + APConv.ToStr(LPD.Dwel) + sep
        Else
            LPD.CsvLine = LPD.CsvLine + sep
        End If

        If LPD.HasDel Then
            LPD.CsvLine = LPD.CsvLine + APConv.ToStr(LPD.Del)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the file and ignores any error, then clears the caller's variable through ByRef, so
    ''' ramListFile is Nothing afterwards.
    ''' </summary>
    Private Sub disposeTempRamListFile(ByRef filename As String)
        Try
            System.IO.File.Delete(filename)
        Catch ex As Exception

        End Try

        filename = Nothing
    End Sub

    ''' <summary>
    ''' Every transfer uses this one fixed file name in the temp folder.
    ''' </summary>
    Private Function getTempRamListFile() As String
        Return System.IO.Path.GetTempPath + "signalgenerator_tmplist.csv"
    End Function

    ''' <summary>
    ''' Runs before each pass. The extremes start at the opposite limits, so the first parsed value
    ''' replaces them.
    ''' </summary>
    Private Sub DecToBin_ResetValidity()
        With ListPoinData
            PowMax = Double.MinValue
            PowMin = Double.MaxValue
            DwelDelMin = Double.MaxValue
        End With
    End Sub

    ''' <summary>
    ''' Runs after a pass. It keeps le in listerror because apg.Pow_ExtAttCrossing reports back
    ''' through a Boolean-only callback.
    ''' </summary>
    Private Sub DecToBin_CheckValidity(ByRef le As ListError)
        listerror = le
        apg.Pow_ExtAttCrossing(AddressOf DecToBin_CheckValiditycb)
    End Sub

    ''' <summary>
    ''' When the callback reports True, the pass's smallest dwell+delay sum is checked against the
    ''' DWEL_DEL_MIN_PE limit and reported with its 1-based line.
    ''' </summary>
    Private Sub DecToBin_CheckValiditycb(ByVal result As Boolean)
        Dim le As ListError = listerror
        If (result) Then
            If DwelDelMin < apg.APSINsettings.range_settings.DWEL_DEL_MIN_PE Then
                le.Add(LanguageHelper.getStringInCurrentLanguage("dwell+delay time setting too short, min.") + " " + APConv.ToStr(apg.APSINsettings.range_settings.DWEL_DEL_MIN_PE) + " " + "s" + NL + "    " + LanguageHelper.getStringInCurrentLanguage("when using PE (power extension) for sweeping in line") + " " + APConv.ToStr(DwelDelMin_Line + 1) + "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deselecting lets a typed name take the no-selection branch of the store handlers. If an item
    ''' was selected, the resulting selection change also empties txtFileName through
    ''' getFilename(-1).
    ''' </summary>
    Private Sub txtFileName_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtFileName.GotFocus
        lbMemList.SelectedIndex = -1
    End Sub

#End Region

    Private Sub btnOkClose_Click(sender As System.Object, e As System.EventArgs) Handles btnOkClose.Click
        ' Goes through FormClosing, which decides between hiding and closing.
        Close()
    End Sub

    Private Sub rbSemicolon_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbSemicolon.CheckedChanged
        setSeperator()
    End Sub

    Private Sub rbColon_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbColon.CheckedChanged
        setSeperator()
    End Sub

    ''' <summary>
    ''' Reads the radio buttons, and ',' applies when neither is checked. Both handlers call this
    ''' method, so the result depends only on which button ends up checked.
    ''' </summary>
    Private Sub setSeperator()
        If rbSemicolon.Checked Then
            csvSeperator = ";"
        ElseIf rbColon.Checked Then
            csvSeperator = ":"
        Else
            csvSeperator = ","
        End If

    End Sub

End Class
