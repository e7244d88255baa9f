' Sets up the main form on load and first show, and carries its general actions: version-dependent
' menus and tabs, language, choosing a remembered device, toggling modulation, RF output, reset
' and restart, debug reads, registry access and saving GUI settings to the serialized settings
' file. Load applies the version layout, the configuration, the language and the defaults before
' showing the form, and may start a background update search. Shown then searches for devices once
' and picks a device through FindMACInList. Active modulations are read back from isSLM into a
' semicolon-joined string, which the shared modulation field keeps so the same set can be switched
' back on later. Most device actions first check apc.connected and otherwise fall back to
' connectionerror.
#Region "-- Imports --"
Imports System.IO
Imports Microsoft.Win32
Imports System.runtime.compilerservices
Imports System.runtime.interopservices
Imports apcontrol
Imports System.Net.Sockets

Imports System.ComponentModel
Imports ElbeNo.APConstants
Imports MessagingToolkit.Barcode
Imports System.Xml.Serialization
Imports System.Drawing.Printing
#End Region

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

#Region "-- Initializing and Loading --"

    ''' <summary>
    ''' loadAndDisTabs enables or disables the correct tabs and menu items depending on the application version.
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub loadAndDisTabs()
        ' DebugVersion is derived from GuiVersion so that other code can test a single Boolean
        ' instead of comparing enum values.
        DebugVersion = (GuiVersion = GUIVERSIONS.DEBUG)

        ' Setting Visible on a TabPage does not hide its tab header, so the debug page is also
        ' removed from the tab control.
        If GuiVersion = GUIVERSIONS.STANDARD Then
            ADReadToolStripMenuItem.Visible = False
            DDSWriteToolStripMenuItem.Visible = False
            ToolStripMenuItem5.Visible = False

            TabPageDebug.Visible = False

            tabs.TabPages.Remove(TabPageDebug)
            lblIgnoreDeviceConfig.Hide()
            cbIgnoreDeviceConfig.Hide()
        End If

        ' Disposing tbXDebug also takes it off its parent, so this path gets rid of the debug tab
        ' without removing TabPageDebug from tabs.
        If GuiVersion = GUIVERSIONS.ADVANCED Then

            ADReadToolStripMenuItem.Visible = False
            DDSWriteToolStripMenuItem.Visible = False
            ToolStripMenuItem5.Visible = False
            tbXDebug.Dispose()
            lblIgnoreDeviceConfig.Hide()
            cbIgnoreDeviceConfig.Hide()
        End If

        ' Re-adds the debug page only when it is absent, so running this again cannot add a second
        ' copy.
        If GuiVersion = GUIVERSIONS.DEBUG Then
            ADReadToolStripMenuItem.Visible = True
            DDSWriteToolStripMenuItem.Visible = True
            ToolStripMenuItem5.Visible = True

            If Not tabs.TabPages.Contains(TabPageDebug) Then
                tabs.TabPages.Add(TabPageDebug)
            End If
            lblIgnoreDeviceConfig.Show()
            cbIgnoreDeviceConfig.Show()

        End If

        ' Any supplier string other than the three listed is treated as a rebrand: the string
        ' becomes the window title and GuiSupplierTitle, and the logo and icon are cleared.
        If GuiSupplier <> "Berkeley" And GuiSupplier <> "Zurich" And GuiSupplier <> "Torrance" Then
            Text = GuiSupplier
            pbaplogo.BackgroundImage = Nothing
            Icon = Nothing
            ToolTip1.ToolTipTitle = LanguageHelper.getStringInCurrentLanguage("GSI Test GUI Help:")
            GuiSupplierTitle = GuiSupplier
        End If
    End Sub

    ''' <summary>
    ''' Set up UI based on current language
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub reload_current_language()
        ' Pushes the shared language value to the combo box, to the LanguageHelper used by every
        ' getStringInCurrentLanguage call, and to the Apfreq1 control, so all three agree.
        Me.ToolStripComboBox_Language.SelectedItem = language
        LanguageHelper.currentUILanguage = language
        Me.Apfreq1.Language = language
    End Sub


    ''' <summary>
    ''' Load software, read serial numbers from file, open last config if exist.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub other_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registers tabs as the control that busyWin disables while it is shown.
        busyWin.setDisableObject(tabs)
        ListEdit = New APSINListEditor(Me, uFunc)
        ' The version layout is applied first because it depends only on GuiVersion and
        ' GuiSupplier, and later steps may touch controls that it removes or hides.
        loadAndDisTabs()

        'Load device configuration from file
        loadconfig()

        ' Set all settings to current language
        reload_current_language()

        SetGUIDefaults()

        ' Show and Update paint the window right away, so the user sees the form before the update
        ' thread starts and before Shown begins the device search.
        Me.Show()

        Me.Update()

        'Checking and installation of Update starts once the window handle exists
        If Not GuiVersion = GUIVERSIONS.DEBUG And Not GuiSupplier = "Torrance" Then
            ' The update check runs on its own thread so loading is not held up.
            ' searchForUpdates hands the result to the UI thread through Invoke.
            Dim th1 As New System.Threading.Thread(AddressOf startUpdateSearch)
            ' The update search is skipped for debug builds and for the "Torrance" supplier.
            th1.Start()
        End If
    End Sub

    Private Sub GUI_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' WasValidatedOnce limits the device search and auto-selection to the first Shown event;
        ' it is set to True at the end whether or not this block ran.
        If WasValidatedOnce = False Then
            search_devices()
            ' The search thread Invokes on the form, so it starts once the handle exists and the
            ' first list is shown.
            Me.autoSearch()
            'Looks for a device MAC that was found earlier
            Dim lastFoundDevInList As Integer = FindMACInList()
            ' Columns are sized to their headers, then to their contents. Every column except
            ' index 4 then gets 12 pixels of padding, so a column sized to 60 ends at 72.
            If lv1.IsHandleCreated Then
                lv1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
                lv1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
                For Each col As ColumnHeader In lv1.Columns
                    If col.Index <> 4 Then
                        col.Width += 12
                    End If
                Next
            End If
            ' Auto-selects the first listed device only when no remembered device was found and
            ' autoconnect is on; a remembered device that was found is selected and connected.
            If lastFoundDevInList = -1 Then
                ' Only used when no remembered device was found: with autoconnect on and at least
                ' one entry, item 0 is selected, but lv1_Select is not called here.
                If AutoconnectToolStripMenuItem.Checked Then
                    If lv1.Items.Count > 0 Then
                        lv1.Items(0).Selected = True
                    End If
                End If
            Else
                ' A remembered device is selected and lv1_Select is called directly with Nothing
                ' arguments, so it must not rely on sender or e.
                lv1.Items(lastFoundDevInList).Selected = True
                lv1_Select(Nothing, Nothing)
            End If

            ' Adjust margin of status_text to be somewhere between port text field and form left edge
            status_text.Margin = New Padding(Me.Width - txtRecv1.Width - status_text.Width - 20, 3, 0, 2)
        End If
        WasValidatedOnce = True
    End Sub

    ''' <summary>
    ''' Returns the list index of the device to reconnect, or -1. The serial saved under
    ''' connections/last wins; otherwise the first saved connection key that matches any listed
    ''' device is used. It always returns -1 when autoconnect is off. As a side effect it refreshes
    ''' device_list from ProtectedList.
    ''' </summary>
    Public Function FindMACInList() As Integer
        device_list = ProtectedList.getList()
        Dim i As Integer
        If AutoconnectToolStripMenuItem.Checked Then
            Dim settings As guiSettingsSerial = SerializationHelper.getSerialData(my_application_path)
            Dim lastFoundMAC As String = SerializationHelper.readFromFile(settings, "connections", "last", "")
            ' An empty saved value means no last device was recorded, so only the saved
            ' connections are checked.
            If lastFoundMAC <> "" Then
                For i = 0 To device_list.getMembers - 1
                    If device_list.Device(i).SerialNumber = lastFoundMAC Then
                        Return i
                    End If
                Next
            End If
            ' The outer loop runs over the saved connections, so their order decides the match,
            ' not the order of the device list.
            For Each connection As KeyValuePair(Of String, String) In settings.connections
                For i = 0 To device_list.getMembers - 1
                    If device_list.Device(i).SerialNumber = connection.Key Then
                        Return i
                    End If
                Next
            Next
        End If
        Return -1
    End Function

#End Region

    Private Sub netconfig()
        ' Auto search is stopped before the network configuration window opens, owned by this
        ' form.
        If apc.connected = True Then
            StopAutoSearch()
            ethc.Show(Me)
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Shows the localized error box and puts a "No Connection..." notice in txtRecv1. The other
    ''' actions in this form call it when apc.connected is false.
    ''' </summary>
    Public Sub connectionerror()
        MsgBox(LanguageHelper.getStringInCurrentLanguage("No device connected."), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Connection Error"))
        txtRecv1.Text = LanguageHelper.getStringInCurrentLanguage("No Connection...")
    End Sub

    Private Sub btnModAllCB()
        ' Both modulation buttons show the same state: green "MOD ON" when showModeonctrl reports
        ' any active mode, orange-red "MOD OFF" when it returns an empty string.
        If showModeonctrl() <> "" Then
            btnModAll.BackColor = Color.LawnGreen
            btnModAll.Text = LanguageHelper.getStringInCurrentLanguage("MOD ON")

            btnModAllb.BackColor = Color.LawnGreen
            btnModAllb.Text = LanguageHelper.getStringInCurrentLanguage("MOD ON")
        Else
            btnModAll.BackColor = Color.OrangeRed
            btnModAll.Text = LanguageHelper.getStringInCurrentLanguage("MOD OFF")

            btnModAllb.BackColor = Color.OrangeRed
            btnModAllb.Text = LanguageHelper.getStringInCurrentLanguage("MOD OFF")

        End If
    End Sub

    Private Sub btnModAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModAll.Click
        If apc.connected = True Then
            ' Toggles all modulations. If any are active, their list is saved in modulation and
            ' each is switched off. If none are active, the saved list is switched back on. For
            ' example, "AM INT;PULSE EXT;" saved on one click is restored on the next.
            Dim modtext As String = showModeonctrl()
            If modtext <> "" Then
                modulation = modtext
                switchModulation(modtext, False)
            Else
                switchModulation(modulation, True)
            End If

            ' Refreshes both buttons from the device state after the switch, not from the
            ' requested state.
            btnModAllCB()
        End If
    End Sub

    Private Sub switchModulation(ByVal mods As String, ByVal onoff As Boolean)
        ' The list always ends in ";", so Split yields a trailing empty item, and it matches none
        ' of the names below.
        Dim moda() As String = mods.Split(";"c)
        ' The button handlers serve both directions. So each named mode is toggled only when isSLM
        ' shows it off and it is not in conflictsList; this stops an active mode from being
        ' switched off by mistake.
        If onoff = True Then
            For Each item As String In moda
                If item = "AM INT" Then
                    If isSLM(SLMEnum.AM_INT) = False And conflictsList.Contains("AM INT") = False Then

                        btnAMStat_Click(Nothing, Nothing)
                    End If
                End If
                If item = "AM EXT" Then
                    If isSLM(SLMEnum.AM_EXT) = False And conflictsList.Contains("AM EXT") = False Then

                        btnAMStat_Click(Nothing, Nothing)
                    End If
                End If
                If item = "CHIRP" Then
                    If isSLM(SLMEnum.CHIRP) = False And conflictsList.Contains("CHIRP") = False Then

                        btnChirpStart_Click(Nothing, Nothing)
                    End If
                End If
                If item = "FM INT" Then
                    If isSLM(SLMEnum.FM_INT) = False And conflictsList.Contains("FM INT") = False Then

                        btnFmStat_Click(Nothing, Nothing)
                    End If
                End If
                If item = "FM EXT" Then
                    If isSLM(SLMEnum.FM_EXT) = False And conflictsList.Contains("FM EXT") = False Then

                        btnFmStat_Click(Nothing, Nothing)
                    End If
                End If
                If item = "PM INT" Then
                    If isSLM(SLMEnum.PM_INT) = False And conflictsList.Contains("PM INT") = False Then

                        btnPmStat_Click(Nothing, Nothing)
                    End If
                End If

                If item = "PM EXT" Then
                    If isSLM(SLMEnum.PM_EXT) = False And conflictsList.Contains("PM EXT") = False Then

                        btnPmStat_Click(Nothing, Nothing)
                    End If
                End If
                If item = "PULSE INT" Then
                    If isSLM(SLMEnum.PULSE_INT) = False And conflictsList.Contains("PULSE INT") = False Then
                        btnmod_Click(Nothing, Nothing)
                    End If
                End If
                If item = "PULSE EXT" Then
                    If isSLM(SLMEnum.PULSE_EXT) = False And conflictsList.Contains("PULSE EXT") = False Then
                        btnmod_Click(Nothing, Nothing)
                    End If
                End If
                If item = "ILS" Then
                    If isSLM(SLMEnum.ILS) = False And conflictsList.Contains("ILS") = False Then

                        ILSstart_Click(Nothing, Nothing)
                    End If
                End If
                If item = "VOR" Then
                    If isSLM(SLMEnum.VOR) = False And conflictsList.Contains("VOR") = False Then

                        btnVORstart_Click(Nothing, Nothing)
                    End If
                End If
            Next
        Else
            ' The off path ignores mods and switches off whatever isSLM reports. The INT and EXT
            ' variants share one handler, so each pair needs only one call.
            If isSLM(SLMEnum.AM_INT) Or isSLM(SLMEnum.AM_EXT) Then
                btnAMStat_Click(Nothing, Nothing)
            End If
            If isSLM(SLMEnum.CHIRP) Then
                btnChirpStart_Click(Nothing, Nothing)
            End If
            If isSLM(SLMEnum.FM_INT) Or isSLM(SLMEnum.FM_EXT) Then
                btnFmStat_Click(Nothing, Nothing)
            End If
            If isSLM(SLMEnum.PM_INT) Or isSLM(SLMEnum.PM_EXT) Then
                btnPmStat_Click(Nothing, Nothing)
            End If
            If isSLM(SLMEnum.PULSE_INT) Or isSLM(SLMEnum.PULSE_EXT) Then
                btnmod_Click(Nothing, Nothing)
            End If
            If isSLM(SLMEnum.ILS) Then
                ILSstart_Click(Nothing, Nothing)
            End If
            If isSLM(SLMEnum.VOR) Then
                btnVORstart_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the list of active modes in fixed order, each followed by ";". For example, AM INT
    ''' and VOR active give "AM INT;VOR;". It returns an empty string when nothing is active, and
    ''' callers treat that as off.
    ''' </summary>
    Private Function showModeonctrl() As String
        Dim modult As String = ""
        Dim modcount As Integer = 0

        If isSLM(SLMEnum.AM_EXT) Then
            modult += "AM EXT;"
            modcount += 1
        End If
        If isSLM(SLMEnum.AM_INT) Then
            modult += "AM INT;"
            modcount += 1
        End If
        If isSLM(SLMEnum.CHIRP) Then
            modult += "CHIRP;"
            modcount += 1
        End If
        If isSLM(SLMEnum.FM_EXT) Then
            modult += "FM EXT;"
            modcount += 1
        End If
        If isSLM(SLMEnum.FM_INT) Then
            modult += "FM INT;"
            modcount += 1
        End If
        If isSLM(SLMEnum.ILS) Then
            modult += "ILS;"
            modcount += 1
        End If
        If isSLM(SLMEnum.PM_EXT) Then
            modult += "PM EXT;"
            modcount += 1
        End If
        If isSLM(SLMEnum.PM_INT) Then
            modult += "PM INT;"
            modcount += 1
        End If
        If isSLM(SLMEnum.PULSE_EXT) Then
            modult += "PULSE EXT;"
            modcount += 1
        End If
        If isSLM(SLMEnum.PULSE_INT) Then
            modult += "PULSE INT;"
            modcount += 1
        End If
        If isSLM(SLMEnum.VOR) Then
            modult += "VOR;"
            modcount += 1
        End If
        Return modult
    End Function

#Region "-- Set Button and Variables --"

    Private Sub setBtnOff(ByVal btn As Button)
        ' isBtnOn compares the button text with the localized "ON", so this text and that
        ' comparison must stay paired.
        btn.Text = LanguageHelper.getStringInCurrentLanguage("OFF")
        btn.BackColor = Color.OrangeRed
    End Sub

    Private Sub setBtnOn(ByVal btn As Button)
        btn.Text = LanguageHelper.getStringInCurrentLanguage("ON")
        btn.BackColor = Color.LawnGreen
    End Sub

    ''' <summary>
    ''' Sets the button to an on or off state.
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub setBtnStatus(ByVal isOn As Boolean, ByVal btn As Button)

        ' Maps a Boolean to the green ON or orange-red OFF look, which isBtnOn later reads back.
        If isOn = True Then
            setBtnOn(btn)
        Else
            setBtnOff(btn)
        End If
    End Sub

    Private Function isBtnOn(ByVal btn As Button) As Boolean
        ' The on/off state is read from the button's text, not from the device, so it is only as
        ' current as the last setBtnStatus call.
        If btn.Text = LanguageHelper.getStringInCurrentLanguage("ON") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Public wrapper so that code outside the form can read a button's state through isBtnOn.
    ''' </summary>
    Public Function getBtnStatus(ByVal btn As Button) As Boolean
        Return isBtnOn(btn)
    End Function

    Public Sub reloadSettings()

        ' Clears showBusyWin on every call. The configuration is requested again only when noSetup
        ' is set, and auto search is stopped before that request.
        showBusyWin = False

        If noSetup = True Then
            StopAutoSearch()
            requestDeviceConfiguration()
        End If
    End Sub

#End Region

    Private Sub reset()
        If apc.connected = True Then
            Dim Message As String
            ' Only the prompt wording depends on the supplier. Nothing happens when no device is
            ' connected, and no error is shown.
            If GuiSupplier = "Zurich" Then
                Message = LanguageHelper.getStringInCurrentLanguage("Do you want to reload APSIN's default settings?")
            Else
                Message = LanguageHelper.getStringInCurrentLanguage("Do you want to reload the default settings?")
            End If
            If MsgBox(Message, MsgBoxStyle.YesNo, LanguageHelper.getStringInCurrentLanguage("Reset")) = MsgBoxResult.Yes Then
                ' "*RST" is the standard instrument reset command. The GUI defaults are applied
                ' next, and then the settings are synchronized with the device, so the form
                ' matches the reset state.
                apsin_puts("*RST")
                SetGUIDefaults()
                SetAndGetAPSINSettings()
            End If
        End If
    End Sub

    Private Sub RestartSub()
        If apc.connected = True Then
            If MsgBox(LanguageHelper.getStringInCurrentLanguage("Do you want to restart the Controller?"), MsgBoxStyle.YesNo, LanguageHelper.getStringInCurrentLanguage("Restart")) = MsgBoxResult.Yes Then
                ' Sends a reset, then closes the connection with True; unlike reset, the GUI
                ' defaults are not reloaded here.
                apsin_puts("*RST")
                CloseConnection(True)
            End If
        Else
            connectionerror()
        End If
    End Sub

#Region "-- Buttons (Active) --"

    ''' <summary>
    ''' Turns the RF output of the controller on or off.
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub rfonoff()
        If apc.connected = True Then
            ' A Tag of "RF OFF" marks the output as currently off, so the opposite OUTP:STAT
            ' command is sent; the button is not updated here.
            If btnrfonoff.Tag = "RF OFF" Then
                apsin_puts("OUTP:STAT ON")
            Else
                apsin_puts("OUTP:STAT OFF")
            End If
        Else
            connectionerror()
        End If
    End Sub

    Private Sub rfonoffDual()
        If apc.connected = True Then
            If btnrfonoffb.Tag = "RF OFF" Then
                ' Selects channel 1 and then channel 2 in turn to set both outputs, and finally
                ' selects selectedChannel again, so the device's active channel still matches the
                ' GUI afterwards.
                apsin_puts("SOUR:SEL 1" & vbCrLf & "; OUTP:STAT ON" & vbCrLf & "; SOUR:SEL 2" & vbCrLf & "; OUTP:STAT ON" & vbCrLf & "; SOUR:SEL " & APConv.ToStr(selectedChannel) & vbCrLf)
            Else
                apsin_puts("SOUR:SEL 1" & vbCrLf & "; OUTP:STAT OFF" & vbCrLf & "; SOUR:SEL 2" & vbCrLf & "; OUTP:STAT OFF" & vbCrLf & "; SOUR:SEL " & APConv.ToStr(selectedChannel) & vbCrLf)
            End If
        Else
            connectionerror()
        End If
    End Sub

#End Region

#Region "-- Debug --"


    ''' <summary>
    ''' This is used as a way to read out raw data from the controllers for debugging purposes
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub adread()
        If apc.connected = True Then
            ' The query is queued on apc, and its answer comes back asynchronously to
            ' adread_response.
            apc.AJob(New APQUERY("OUTP:STAT?", AddressOf adread_response))
            Exit Sub
        Else
            connectionerror()
        End If
    End Sub

    Private Sub adread_response(ByVal status As ViStatus, ByVal rcvStr As String)
        ' Shows the raw response text as it was received, without any parsing.
        MsgBox("adread_response " & rcvStr)
    End Sub

    ''' <summary>
    ''' When you use this you are able to write all the register values to the controller in a simple way and only uses hex values
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub ddswrite()
        If apc.connected = True Then
            ' Opens the dds window only while a device is connected.
            dds.Show()
        Else
            connectionerror()
        End If
    End Sub

#End Region

#Region "-- Registry --"

    ''' <summary>
    ''' Will return true if an IVI-Instance is locatable.
    ''' </summary>
    ''' <remarks>It doesnt look for the driver. It is only checking the Registry if "HKEY_LOCAL_MACHINE\Software\VXIPNP_Alliance\IVIVISACOM\CurrentVersion" has a version number starting with a '5' .
    ''' </remarks>

    Private Function lookForIvi() As Boolean
        Dim ivi45Found As Boolean = False
        ' Registry.GetValue returns Nothing when the key is missing, and so does the Nothing
        ' default when the value is missing; both cases leave the result False.
        Dim IVICurVer As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\VXIPNP_Alliance\IVIVISACOM\CurrentVersion", "Version", Nothing)

        If IVICurVer IsNot Nothing Then
            ' Only the first character of the version string is checked, so any version beginning
            ' with "5" counts as found.
            If IVICurVer(0) = "5" Then
                ivi45Found = True
            End If
        End If

        Return ivi45Found
    End Function

    ''' <summary>
    ''' Searches the register for this programm and writes a settings to it, returns true if all correct otherwise it returns false.
    ''' </summary>
    ''' <remarks></remarks>

    Private Function writereg(ByVal key As String, ByVal valname As String, ByVal value As Object) As Boolean
        Dim objFile As RegistryKey
        Dim objSubKey As RegistryKey
        Dim rpath As String

        ' The registry root depends on the supplier, and any unknown supplier uses the third root;
        ' readreg uses the same mapping, so values written here can be read back.
        If GuiSupplier = "Zurich" Then
            rpath = "SOFTWARE\AlroLor\APSIN6010\" & key
        ElseIf GuiSupplier = "Berkeley" Then
            rpath = "SOFTWARE\GARNOTIX\MODEL835\" & key
        Else
            rpath = "SOFTWARE\QUAVEVIO\PANTHER\" & key
        End If

        Dim ret As Boolean
        Try
            objFile = Registry.LocalMachine
            ' Opens the key for writing under HKEY_LOCAL_MACHINE and creates it if it is missing.
            ' Any exception, including refused write access, makes the result False.
            objSubKey = objFile.OpenSubKey(rpath, True)

            If objSubKey Is Nothing Then
                objSubKey = objFile.CreateSubKey(rpath)
            End If

            objSubKey.SetValue(valname, value)
            ret = True
        Catch ex As Exception
            ret = False
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Reads the specified key from the windows registry and returns it. ErrInfo will be filled with the error message if something goes wrong
    ''' </summary>
    ''' <remarks></remarks>

    Private Function readreg(ByVal key As String, ByVal valname As String, Optional ByRef ErrInfo As String = "") As String
        Dim objFile As RegistryKey
        Dim objSubKey As RegistryKey
        ' Returns an empty string whenever no value is read, so callers must check ErrInfo to tell
        ' a missing value from a stored empty string.
        Dim retValue As String = ""
        Dim rpath As String


        If GuiSupplier = "Zurich" Then
            rpath = "SOFTWARE\AlroLor\APSIN6010\" & key
        ElseIf GuiSupplier = "Berkeley" Then
            rpath = "SOFTWARE\GARNOTIX\MODEL835\" & key
        Else
            rpath = "SOFTWARE\QUAVEVIO\PANTHER\" & key
        End If

        objFile = Registry.LocalMachine


        Try
            objSubKey = objFile.OpenSubKey(rpath)
            ' A missing key and a missing value set the same ErrInfo text.
            If objSubKey IsNot Nothing Then
                If objSubKey.GetValue(valname) IsNot Nothing Then
                    retValue = objSubKey.GetValue(valname).ToString
                Else
                    ErrInfo = "No value found for requested key."
                End If
            Else
                ErrInfo = "No value found for requested key."
            End If
        Catch ex As Exception
            ErrInfo = ex.Message
            If ErrInfo = "" And retValue = "" Then
                ErrInfo = "No value found for requested key."
            End If
        End Try

        Return retValue
    End Function

    ''' <summary>
    ''' Reads the value of the registry Variable with the given key and returns it. If it isnt able to find it, it gives back the DefaultValue
    ''' </summary>
    ''' <remarks></remarks>

    Private Function ReadRegDef(ByVal Key As String, ByVal Variable As String, ByVal DefaultValue As String) As String

        Dim ErrVal As String = ""
        Dim RegValue As String = readreg(Key, Variable, ErrVal)
        ' Falls back to DefaultValue when the read failed or returned an empty string, so a stored
        ' empty string is never returned.
        If ErrVal <> "" Or RegValue = "" Then RegValue = DefaultValue

        Return RegValue

    End Function

#End Region

    ''' <summary>
    ''' Overload
    ''' </summary>
    ''' <remarks></remarks>

    Private Function ReadRegDef(ByVal Key As String, ByVal Variable As String, ByVal DefaultValue As Boolean) As Boolean

        Dim ErrVal As String = ""
        Dim RegValue As Boolean
        Try
            ' A conversion exception or a failed read both give DefaultValue. A missing key yields
            ' an empty string and an error text, so the default is used even if the conversion of
            ' "" does not throw.
            RegValue = APConv.StrToB(readreg(Key, Variable, ErrVal))
        Catch ex As Exception
            RegValue = DefaultValue
        End Try
        If ErrVal <> "" Then RegValue = DefaultValue

        Return RegValue

    End Function

    ''' <summary>
    ''' Overload
    ''' </summary>
    ''' <remarks></remarks>

    Private Function ReadRegDef(ByVal Key As String, ByVal Variable As String, ByVal DefaultValue As Integer) As Integer

        Dim ErrVal As String = ""
        Dim RegValue As Integer
        Try
            ' Same rule as the Boolean overload: both a failed conversion and a read error return
            ' DefaultValue.
            RegValue = APConv.StrToI32(readreg(Key, Variable, ErrVal))
        Catch ex As Exception
            RegValue = DefaultValue
        End Try
        If ErrVal <> "" Then RegValue = DefaultValue

        Return RegValue

    End Function


    ''' <summary>
    ''' saves the current gui settings to file.
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub saveform()

        ' Loads the current settings, overwrites the keys below and writes everything back at the
        ' end. Keys not set here, such as connections/last, keep their stored values.
        Dim serialSettings As guiSettingsSerial = SerializationHelper.getSerialData(my_application_path)
        ' Booleans are stored through ToString as "True" or "False", and numbers through
        ' APConv.ToStr.
        SerializationHelper.writeToFile(serialSettings, "tool", "tooltip", ToolTipHelpToolStripMenuItem.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "tool", "autocon", AutoconnectToolStripMenuItem.Checked.ToString)

        SerializationHelper.writeToFile(serialSettings, "connections", "show_custom_port", gbPort.Visible.ToString)

        SerializationHelper.writeToFile(serialSettings, "fsweep", "startf", APConv.ToStr(apfstartfreq.GetVal()))
        SerializationHelper.writeToFile(serialSettings, "fsweep", "stopf", APConv.ToStr(apfstopfreq.GetVal()))
        SerializationHelper.writeToFile(serialSettings, "fsweep", "stepvalue", FrSwPo.Text)
        SerializationHelper.writeToFile(serialSettings, "fsweep", "time", FrSwDwTi.Text)
        SerializationHelper.writeToFile(serialSettings, "fsweep", "mode_linear", rblinear.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "fsweep", "mode_log", rblog.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "fsweep", "del_auto", cbSweDelAuto_tbFreq.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "psweep", "startp", APConv.ToStr(apPowStar.GetVal()))
        SerializationHelper.writeToFile(serialSettings, "psweep", "stopp", APConv.ToStr(apPowStop.GetVal()))
        SerializationHelper.writeToFile(serialSettings, "psweep", "stepvalue", PwSwPo.Text)
        SerializationHelper.writeToFile(serialSettings, "psweep", "time", PwSwDwTi.Text)
        SerializationHelper.writeToFile(serialSettings, "psweep", "mode_linear", rbplinear.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "psweep", "del", PwSwOfTi.Text)
        SerializationHelper.writeToFile(serialSettings, "psweep", "del_auto", cbSweDelAuto_tbPow.Checked.ToString)

        SerializationHelper.writeToFile(serialSettings, "modulation", "pulse_dc", APConv.ToStr(Appulsewidth1.GetVal()))
        SerializationHelper.writeToFile(serialSettings, "modulation", "pulse_rep", APConv.ToStr(appwPulmIntPer.GetVal()))
        SerializationHelper.writeToFile(serialSettings, "modulation", "am_int_freq", APConv.ToStr(apAmIntFreq.GetVal()))
        SerializationHelper.writeToFile(serialSettings, "modulation", "am_dept", APConv.ToStr(apAmDept.GetVal()))

        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_use_off", rbTrigSourImm.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_use_single", rbTrigContOff.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_use_repeat", rbTrigContOn.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_mode_button", rbTrigSourExt2.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_mode_LAN", rbTrigSourBus.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_mode_ext", rbTrigSourExt1.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_mode_ext_rising", rbTrigSlopPos.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_mode_ext_falling", rbTrigSlopNeg.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_parameter_list", rbTrigTypeNorm.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_parameter_entry", rbTrigTypePoin.Checked.ToString)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_parameter_event", tbTrigECO.Text)
        SerializationHelper.writeToFile(serialSettings, "trigger", "trigger_parameter_delay", tbTrigDel.Text)

        ' Saves the selected main tab and sweep tab indexes as text.
        SerializationHelper.writeToFile(serialSettings, "tool", "tab", tabs.SelectedIndex.ToString)
        SerializationHelper.writeToFile(serialSettings, "tool", "tab2", sweepTabGroup.SelectedIndex.ToString)

        'Reference

        If rbRefExt.Checked = True Then
            SerializationHelper.writeToFile(serialSettings, "tool", "ref", "ext")
        End If
        If rbRefInt.Checked = True Then
            SerializationHelper.writeToFile(serialSettings, "tool", "ref", "int")
        End If
        If rbRefSlave.Checked = True Then
            SerializationHelper.writeToFile(serialSettings, "tool", "ref", "slav")
        End If

        ' Nothing is saved until setSerialData runs, so an exception in the steps above leaves the
        ' settings file unchanged.
        SerializationHelper.setSerialData(serialSettings, my_application_path)
    End Sub

End Class
