' Main-form handlers that connect the toolbar and menus to the instrument. Toolbar toggles send
' output commands through apsin_puts, and the apsinpoll events later set the same buttons from the
' state the device reports, so the buttons end up showing the device's state. Other handlers save
' the UI language, build a support page with a QR code, show device information, open or close the
' interactive I/O dialog, and switch the output channel. The channel switch queries the current
' source first and writes a new one only if it differs.
Imports apcontrol

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripComboBox_Language_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox_Language.SelectedIndexChanged
        SetLanguage(ToolStripComboBox_Language.SelectedItem)
        language = ToolStripComboBox_Language.SelectedItem
        LanguageHelper.currentUILanguage = language
        ' Read, change, write back: the stored settings object is loaded, its language entry under
        ' "tool" is set, and the object is saved again.
        Dim tempSerialObject As guiSettingsSerial = SerializationHelper.getSerialData(my_application_path)
        SerializationHelper.writeToFile(tempSerialObject, "tool", "language", language)
        SerializationHelper.setSerialData(tempSerialObject, my_application_path)
    End Sub

    Private Sub toolstrip_button_output_blanking_Click(sender As Object, e As EventArgs) Handles toolstrip_button_output_blanking.Click
        ' The command follows the button's Checked state at click time. The poll handlers below
        ' later set Checked from the device's reply.
        If toolstrip_button_output_blanking.Checked = True Then
            apsin_puts("OUTP:BLAN ON")
        Else
            apsin_puts("OUTP:BLAN OFF")
        End If
    End Sub

    Private Sub toolstrip_button_rf_state_Click(sender As Object, e As EventArgs) Handles toolstrip_button_rf_state.Click
        If toolstrip_button_rf_state.Checked = True Then
            apsin_puts("OUTP:STAT ON")
        Else
            apsin_puts("OUTP:STAT OFF")
        End If
    End Sub

    Private Sub toolstrip_button_rf_off_mode_Click(sender As Object, e As EventArgs) Handles toolstrip_button_rf_off_mode.Click
        If toolstrip_button_rf_off_mode.Checked = True Then
            apsin_puts("OUTP:OFF:MODE QUIC")
        Else
            apsin_puts("OUTP:OFF:MODE FULL")
        End If
    End Sub
    ''' <summary>
    ''' Fired by the poller. Off shows red text and unchecks the button; on shows green text and
    ''' checks it.
    ''' </summary>
    Private Sub rfStateChange_ToolbarUpdate(evRFState As Boolean) Handles apsinpoll.evRFOnOff
        If Not evRFState Then
            toolstrip_button_rf_state.Text = LanguageHelper.getStringInCurrentLanguage("RF OFF")
            toolstrip_button_rf_state.Checked = False
            toolstrip_button_rf_state.ForeColor = Color.Red
        Else
            toolstrip_button_rf_state.Text = LanguageHelper.getStringInCurrentLanguage("RF ON")
            toolstrip_button_rf_state.Checked = True
            toolstrip_button_rf_state.ForeColor = Color.Green
        End If
    End Sub
    Private Sub outputBlankingStateChange_ToolbarUpdate(blankingState As Boolean) Handles apsinpoll.output_blanking_changed
        If Not blankingState Then
            toolstrip_button_output_blanking.Text = LanguageHelper.getStringInCurrentLanguage("Output Blanking Off")
            toolstrip_button_output_blanking.Checked = False
            ' Also keeps the matching radio button in step, so the toolbar and that panel agree.
            rbPulmOutpBlankingOff.Checked = True
            toolstrip_button_output_blanking.ForeColor = Color.Red
        Else
            toolstrip_button_output_blanking.Text = LanguageHelper.getStringInCurrentLanguage("Output Blanking On")
            toolstrip_button_output_blanking.Checked = True
            rbPulmOutpBlankingOn.Checked = True
            toolstrip_button_output_blanking.ForeColor = Color.Green
        End If
    End Sub
    Private Sub outputOffModeChange_ToolbarUpdate(offMode As String) Handles apsinpoll.output_off_mode_changed
        ' The button becomes visible only once a mode report has arrived. Any value other than
        ' "QUIC" is shown as Full.
        toolstrip_button_rf_off_mode.Visible = True
        If offMode = "QUIC" Then
            toolstrip_button_rf_off_mode.Text = LanguageHelper.getStringInCurrentLanguage("RF Off Mode: Quick")
            toolstrip_button_rf_off_mode.Checked = True
        Else
            toolstrip_button_rf_off_mode.Text = LanguageHelper.getStringInCurrentLanguage("RF Off Mode: Full")
            toolstrip_button_rf_off_mode.Checked = False
        End If
    End Sub
    Private Sub chirpTime_Changed(newChirpTime As Double) Handles apsinpoll.chirp_time_changed
        ' SetVal is called only when the value actually differs, which avoids redundant updates
        ' from every poll.
        If ChirpSweTime.GetVal <> newChirpTime Then ChirpSweTime.SetVal(newChirpTime, True)
    End Sub
    Private Sub chirpRepetitionPeriod_Changed(newChirpPeriod As Double) Handles apsinpoll.chirp_repetition_period_changed
        If ChirpRepetitionPeriod.GetVal <> newChirpPeriod Then ChirpRepetitionPeriod.SetVal(newChirpPeriod, True)
    End Sub
    Private Sub ContactSupportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContactSupportToolStripMenuItem.Click
        ' These two supplier values open a fixed help page and return before the connection check,
        ' so they work without a device.
        If GuiSupplier = "Berkeley" Then
            SupportProvider.HelpNamespace = "http://www.reseller-one.example/support"
            Help.ShowHelp(Me.Parent, SupportProvider.HelpNamespace)
            Return
        End If

        If GuiSupplier = "Torrance" Then
            SupportProvider.HelpNamespace = "http://www.reseller-two.example/contact-us/technical-support"
            Help.ShowHelp(Me.Parent, SupportProvider.HelpNamespace)
            Return
        End If
        'check if we are connected
        If device_list.getConDev = -1 Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Please connect to the device in question and click 'Contact Support' again"))
            Return
        End If

        'gather all the information we need
        Dim deviceSerialNumber As String = device_list.Device.Item(device_list.getConDev).SerialNumber
        Dim deviceProductName As String = device_list.Device.Item(device_list.getConDev).DeviceName
        Dim deviceFirmware As String = device_list.Device.Item(device_list.getConDev).FirmwareVersion
        ' Every character except digits and dots is removed, e.g. "V1.2.3b" becomes "1.2.3".
        deviceFirmware = System.Text.RegularExpressions.Regex.Replace(deviceFirmware, "[^0-9.]", "")
        Dim GuiVersion As String = ElbeNo.sVersion

        Dim SupportText As String = ""
        Dim SupportURL As String = ""
        ' Only this supplier value fills SupportURL and SupportText. For any other value both stay
        ' as initialized above.
        If GuiSupplier = "Zurich" Then
            SupportURL = "https://www.vendor.example/support/?product-name=" &
                    deviceProductName & "&serial-number=" & deviceSerialNumber &
                    "&firmware=" & deviceFirmware &
                    "&gui=" & GuiVersion &
                    "#support-form"
            SupportProvider.HelpNamespace = SupportURL

            SupportText = LanguageHelper.getStringInCurrentLanguage("Product Name: ") + deviceProductName + vbCrLf +
                          LanguageHelper.getStringInCurrentLanguage("Serial Number: ") + deviceSerialNumber + vbCrLf +
                          LanguageHelper.getStringInCurrentLanguage("Firmware Version: ") + deviceFirmware + vbCrLf +
                          LanguageHelper.getStringInCurrentLanguage("GUI Version: ") + GuiVersion + vbCrLf + vbCrLf +
                          LanguageHelper.getStringInCurrentLanguage("To open the support form on the AlroLor website with these details, click the button below or scan the QR code with a mobile device.")
        End If

        Dim bitmapSource As System.Windows.Media.Imaging.WriteableBitmap
        ' The box is created before the Try so it exists whatever the encoder does.
        Dim supportMessageBox = New SupportMsgBox(SupportProvider, Me)
        'compute the QR code
        Dim encoder As MessagingToolkit.Barcode.BarcodeEncoder = New MessagingToolkit.Barcode.BarcodeEncoder
        encoder.BackColor = System.Windows.Media.Colors.White
        encoder.LabelFont = New Font("Arial", 7, FontStyle.Regular)
        encoder.IncludeLabel = True
        ' The label printed with the code is the URL itself.
        encoder.CustomLabel = SupportURL
        encoder.Width = 200
        encoder.Height = 200
        Try
            ' Encode gives a WPF WriteableBitmap. It is written as a BMP frame into a memory
            ' stream and reread as a System.Drawing.Bitmap for the WinForms message box.
            bitmapSource = encoder.Encode(MessagingToolkit.Barcode.BarcodeFormat.QRCode, SupportURL)
            Dim memoryStream As New System.IO.MemoryStream()
            Dim pngBitmapEncoder = New System.Windows.Media.Imaging.BmpBitmapEncoder
            pngBitmapEncoder.Frames.Add(System.Windows.Media.Imaging.BitmapFrame.Create(bitmapSource))
            pngBitmapEncoder.Save(memoryStream)
            Dim QRImage As System.Drawing.Bitmap = New System.Drawing.Bitmap(memoryStream)
            supportMessageBox.Show(QRImage, LanguageHelper.getStringInCurrentLanguage("Contact Support"), LanguageHelper.getStringInCurrentLanguage(SupportText), 135, 135)
        Catch ex As Exception
            bitmapSource = Nothing
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Failed to generate support QR Code"))
        End Try

    End Sub

    Private Sub InfoToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem3.Click
        'if not already done then this part initializes the device info window
        If IsNothing(deviceInfoDialog) Then
            deviceInfoDialog = New DeviceInfoDialog
        End If
        StopAutoSearch()

        deviceInfoDialog.SetGuiSupplier(GuiSupplier, sVersion)
        ' The suffix is set only for DEBUG and ADVANCED builds; otherwise it is left untouched.
        If ElbeNo.GuiVersion = GUIVERSIONS.DEBUG Then
            deviceInfoDialog.GuiVersionSuffix = "DEBUG"
        ElseIf ElbeNo.GuiVersion = GUIVERSIONS.ADVANCED Then
            deviceInfoDialog.GuiVersionSuffix = "ADVANCED"
        End If

        deviceInfoDialog.lblGuiVersion.Text = sVersion
        ' Both queries are queued asynchronously. Their callbacks fill in the dialog, possibly
        ' after it is already shown below.
        apc.AJob(New APQUERY("*IDN?", AddressOf AboutIDNCb))
        apc.AJob(New APQUERY("*OPT?", AddressOf deviceOptionsCallback))

        ' device Informations aufrufen
        If Not deviceInfoDialog.Visible Then deviceInfoDialog.Show(True)

    End Sub
    Private Sub openInteractiveIODialog()
        ' Does nothing without a connection. The menu item's Checked state serves as the open
        ' flag: closing disposes the dialog, and reopening creates a new instance.
        If apc.connected() = True Then
            If InteractiveIO_ToolStripItem.Checked = True Then
                InteractiveIODialog.Hide()
                InteractiveIODialog.Dispose()
                InteractiveIO_ToolStripItem.Checked = False
            Else
                InteractiveIODialog = New InteractiveIO(apc)
                InteractiveIODialog.Show()
                InteractiveIO_ToolStripItem.Checked = True
            End If
        End If
    End Sub
    'load device interactive IO dialog
    Private Sub InteractiveIO_ToolStripItem_Click(sender As Object, e As EventArgs) Handles InteractiveIO_ToolStripItem.Click
        openInteractiveIODialog()
    End Sub

    'uncheck the interactiveIO tool strip menu item when the form is closed
    Public Sub handle_InteractiveIO_FormClosed_Event() Handles InteractiveIODialog.InteractiveIO_DialogClosed
        ' Keeps the menu item in sync when the user closes the dialog directly.
        InteractiveIO_ToolStripItem.Checked = False
    End Sub

    Private Sub combobox_SelectedChannel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combobox_SelectedChannel.SelectedIndexChanged
        If apc.Busy Then 'we are busy else were the source got changed
            ' While a job is running, the selection is reverted. selectedChannel is 1-based and
            ' the combobox index is 0-based.
            combobox_SelectedChannel.SelectedIndex = selectedChannel - 1
        Else
            ' The write is not sent here. RFOutputCallback compares the device's reply with the
            ' selection first.
            apc.AJob(New APQUERY("SOUR:SEL?", AddressOf RFOutputCallback))
        End If

    End Sub

    Private Sub RFOutputCallback(result As ViStatus, rcvStr As String)
        If (result = VI_SUCCESS) Then
            Dim tmpSelectedChannel As Integer
            ' Index 1 gives channel 2. If the device replied "1", "SOUR:SEL 2" is queued, the
            ' configuration is re-requested and selectedChannel becomes 2. With no selection the
            ' index is -1, giving 0, which the check skips.
            tmpSelectedChannel = combobox_SelectedChannel.SelectedIndex + 1
            If ((tmpSelectedChannel > 0) And (rcvStr <> tmpSelectedChannel.ToString)) Then

                apc.AJob(New APWRITE("SOUR:SEL " & (tmpSelectedChannel), AddressOf doNothingCallback, ReplaceID.NONE))
                ' Queued after the write, so the configuration is read for the new channel.
                requestDeviceConfiguration()
                selectedChannel = tmpSelectedChannel
            End If
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Designer pattern: owned components are released only on an explicit dispose, then the
        ' base form is disposed.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
