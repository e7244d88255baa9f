Imports System.IO
Imports System.Threading
Imports apcontrol
Imports System.Net.NetworkInformation
Imports System.Net.WebRequestMethods
Imports System.Text.RegularExpressions
Imports System.Timers


Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    Public Function checkForUpdate(info As String, searchOnly As Boolean)
        Dim isNewReleaseAvaible As Boolean = False
        Dim suppDir As String = ""
        ' GuiSupplier picks a vendor subfolder under LocalApplicationData; with any other supplier
        ' value suppDir stays empty and the installer folder sits directly under
        ' LocalApplicationData as "SignalGeneratorGui".
        If GuiSupplier = "Zurich" Then
            suppDir = "\Alrolor"
        End If
        If GuiSupplier = "Berkeley" Then
            suppDir = "\Berkeley Zenvotor"
        End If
        If GuiSupplier = "Torrance" Then
            suppDir = "\BELDEVEX Technologies"
        End If
        Dim localDir As Object = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + suppDir + "\SignalGeneratorGui"

        ' Installer files with these two fixed names, left in the cache folder by an earlier run,
        ' are deleted before checking; a failed delete is only traced and never stops the update
        ' check.
        If System.IO.Directory.Exists(localDir) Then
            Try
                If (System.IO.File.Exists(localDir + "\apguiinstaller")) Then
                    System.IO.File.Delete(localDir + "\apguiinstaller")
                End If
            Catch ex As Exception
                System.Diagnostics.Trace.WriteLine("-->checkForUpdate delete file failed:  ")
                System.Diagnostics.Trace.WriteLine(ex.ToString())
            End Try

            Try
                If (System.IO.File.Exists(localDir + "\bncguiinstaller")) Then
                    System.IO.File.Delete(localDir + "\bncguiinstaller")
                End If
            Catch ex As Exception
                System.Diagnostics.Trace.WriteLine("-->checkForUpdate delete file failed:  ")
                System.Diagnostics.Trace.WriteLine(ex.ToString())
            End Try
        End If


        Dim dlm As String()
        Dim sem As String()
        If info <> "" Then
            ' Splitting on both LF and CR leaves empty entries between CRLF pairs; those split
            ' into a single field and fail the seven-field test below, so they are skipped.
            dlm = info.Split(New Char() {CType(ControlChars.Lf, Char), CType(ControlChars.Cr, Char)})
            For Each line As String In dlm
                Dim myStr As String = line
                myStr = myStr.Replace(Chr(10), "")
                If Not myStr.StartsWith("#") Then
                    sem = myStr.Split(New Char() {CType(",", Char)})
                    ' A usable line has exactly seven comma-separated fields: kind "SW", product
                    ' "SGG", supplier, version, download URL, installer file name, and one more
                    ' field that is not read here.
                    If sem.Length = 7 Then
                        If sem(0) = "SW" And sem(1) = "SGG" And sem(2) = GuiSupplier Then
                            ' Only the second dot-separated part of each version is compared, e.g.
                            ' "1.250.3" gives 250. A missing or unconvertible part on the server
                            ' side becomes 0, so no update is offered for that line.
                            Dim ver As String() = sem(3).Split(New Char() {CType(".", Char)})
                            Dim currentVer As Double
                            Try
                                currentVer = APConv.StrToD(ver(1))
                            Catch ex As Exception
                                currentVer = 0
                            End Try

                            ' Server values above 10000 are reduced by 99000 before the
                            ' comparison, e.g. 99105 becomes 105.
                            If currentVer > 10000 Then
                                currentVer -= 99000
                            End If


                            ' The running version sVersion is reduced the same way, to its second
                            ' dot-separated part; unlike the server value, a conversion failure
                            ' here is not caught locally.
                            Dim myVer As String() = (sVersion).Split(New Char() {CType(".", Char)})
                            Dim myNum As Double = APConv.StrToD(myVer(1))

                            If currentVer > myNum Then
                                ' In search-only mode the first newer matching line returns True
                                ' at once, with no prompt, no download and no change to
                                ' isNewReleaseAvaible.
                                If searchOnly Then
                                    Return True
                                End If
                                Dim gt As String
                                If GuiSupplier = "Zurich" Then
                                    gt = LanguageHelper.getStringInCurrentLanguage("ALROLOR SIGNAL GENERATOR GUI")
                                Else
                                    gt = LanguageHelper.getStringInCurrentLanguage("SIGNAL GENERATOR GUI")
                                End If

                                If MsgBox(LanguageHelper.getStringInCurrentLanguage("A new Version of ") + gt + LanguageHelper.getStringInCurrentLanguage(" is available, update now?"), MsgBoxStyle.YesNo, LanguageHelper.getStringInCurrentLanguage("Auto Update")) = MsgBoxResult.Yes Then
                                    'try to save to appdata
                                    Dim appcachedir As String
                                    If Not System.IO.Directory.Exists(localDir) Then
                                        Try
                                            System.IO.Directory.CreateDirectory(localDir)
                                        Catch ex As Exception
                                            MsgBox(LanguageHelper.getStringInCurrentLanguage("No permission for saving the installer package! Update will not continue."))
                                            ' Every failure path uses Exit For, so scanning ends
                                            ' at the first newer line even on error, and the
                                            ' function then returns False.
                                            Exit For
                                        End Try
                                    End If


                                    ' The server-supplied file name must resolve to a path inside
                                    ' localDir before it is appended and used as the download
                                    ' target.
                                    If Not isPathInFolder(CStr(localDir), sem(5)) Then
                                        MsgBox(LanguageHelper.getStringInCurrentLanguage("Download from server failed! Please try again later or download from your customer portal."))
                                        Exit For
                                    End If

                                    localDir = localDir & "\" & sem(5)
                                    Try
                                        DownloadFile(sem(4), localDir)
                                    Catch ex As Exception
                                        MsgBox(LanguageHelper.getStringInCurrentLanguage("Download from server failed! Please try again later or download from your customer portal."))
                                        Exit For
                                    End Try

                                    If Not System.IO.File.Exists(localDir) Then
                                        MsgBox(LanguageHelper.getStringInCurrentLanguage("Download from server failed! Please try again later or download from your customer portal."))
                                        Exit For
                                    End If

                                    ' Backslashes are doubled before the path is placed, in
                                    ' quotes, into the msiexec "/i" argument.
                                    appcachedir = localDir.ToString.Replace("\", "\\")
                                    Dim msiProc = New Process
                                    msiProc.StartInfo.FileName = "msiexec"
                                    msiProc.StartInfo.Arguments = "/i """ + appcachedir.ToString() + """"
                                    Try
                                        msiProc.Start()
                                    Catch ex As Exception
                                        MsgBox(LanguageHelper.getStringInCurrentLanguage("Failed to launch installer! Please try again later or download from your customer portal."))
                                        Exit For
                                    End Try

                                    ' True is returned only after msiexec has been started; the
                                    ' installer runs as a separate process and this method does
                                    ' not wait for it.
                                    isNewReleaseAvaible = True
                                    Exit For

                                End If

                            End If
                        End If
                    End If
                End If
            Next
        End If
        Return isNewReleaseAvaible
    End Function

    ''' <summary>
    ''' Both paths are made absolute with GetFullPath, so ".." segments resolve and an absolute name
    ''' replaces the folder in Combine. For example, folder C:\A with "x.msi" gives C:\A\x.msi,
    ''' which passes, while "..\x.msi" gives C:\x.msi and fails. The length test rejects names such
    ''' as "" or "." that resolve to the folder itself. Any exception from path handling yields
    ''' False.
    ''' </summary>
    Private Shared Function isPathInFolder(folder As String, name As String) As Boolean
        Try
            Dim baseDir As String = System.IO.Path.GetFullPath(folder).TrimEnd(System.IO.Path.DirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
            Dim target As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(folder, name))
            Return target.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) AndAlso target.Length > baseDir.Length
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function compareFirmwareVersion(fwMine As String, fwServer As String)
        Dim updateAvail = False
        ' A "b" anywhere in the local version marks it as a beta, which later makes an equal
        ' server version count as an update.
        Dim beta As Boolean = fwMine.Contains("b")

        ' Every character other than digits and dots becomes ":" and the string is then cut at the
        ' first ":", e.g. "2.10b3" becomes "2.10". With no ":", IndexOf returns -1, Remove throws,
        ' and the empty Catch keeps the string whole.
        Dim s_my = Regex.Replace(fwMine, "[^0-9.]", ":")
        Dim s_server = Regex.Replace(fwServer, "[^0-9.]", ":")
        Try
            s_my = s_my.Remove(s_my.IndexOf(":"))
        Catch ex As Exception

        End Try
        Try
            s_server = s_server.Remove(s_server.IndexOf(":"))
        Catch ex As Exception

        End Try

        Dim p_my = s_my.Split("."c)
        Dim p_server = s_server.Split("."c)

        Try
            ' The first segment that differs decides; a missing segment counts as 0.
            Dim d_my As Double = 0
            Dim d_server As Double = 0
            ' Segments are compared numerically left to right. For example, local "2.10" and
            ' server "2.11" stop at index 1 with 10 < 11, so an update is offered, while "2.1" and
            ' "2.1.0" end equal because the missing segment counts as 0.
            For i = 0 To Math.Max(p_my.Length, p_server.Length) - 1
                d_my = If(i < p_my.Length, APConv.StrToD(p_my(i)), 0)
                d_server = If(i < p_server.Length, APConv.StrToD(p_server(i)), 0)
                If d_my <> d_server Then Exit For
            Next
            ' An equal version still counts as an update when the local firmware is a beta. Any
            ' conversion exception leaves updateAvail False.
            If d_server > d_my Or (d_server = d_my And beta) Then
                updateAvail = True
            End If

        Catch ex As Exception

        End Try
        Return updateAvail
    End Function

    ''' <summary>
    ''' ms holds the seven fields of a firmware line: ms(1) is the model, ms(3) the version, ms(4)
    ''' the download URL and ms(5) the package file name.
    ''' </summary>
    Public Sub doAutoFWUpdate(ms As String())
        ' The firmware prompt is suppressed entirely when the tool setting
        ' "disable_firmware_update_checking" in the serialized settings file reads exactly "True".
        If SerializationHelper.readFromFile(SerializationHelper.getSerialData(my_application_path), "tool", "disable_firmware_update_checking", "") = "True" Then
            Exit Sub
        End If
        If MsgBox(LanguageHelper.getStringInCurrentLanguage("A new FW Version ") + ms(3) + LanguageHelper.getStringInCurrentLanguage(" for ") + ms(1) + LanguageHelper.getStringInCurrentLanguage(" device is available, install?"), MsgBoxStyle.YesNo, LanguageHelper.getStringInCurrentLanguage("Firmware Update")) = MsgBoxResult.Yes Then
            'save to appdata
            Dim appcachedir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\SignalGeneratorGuifwUpdate"
            If Not System.IO.Directory.Exists(appcachedir) Then
                Try
                    System.IO.Directory.CreateDirectory(appcachedir)
                Catch ex As Exception
                    MsgBox(LanguageHelper.getStringInCurrentLanguage("No permission for saving the firmware package! Update will not continue."))
                    Exit Sub
                End Try
            End If


            ' As with the GUI installer, the server-supplied package name must resolve inside the
            ' cache folder before the download is attempted.
            If Not isPathInFolder(appcachedir, ms(5)) Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("An error occured - Please try again later or download from your customer portal."))
                Exit Sub
            End If

            appcachedir += "\" + ms(5)
            Try
                DownloadFile(ms(4), appcachedir)
            Catch ex As Exception
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Download from server failed! Please try again later or download from your customer portal."))
                Exit Sub
            End Try

            If Not System.IO.File.Exists(appcachedir) Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Download from server failed! Please try again later or download from your customer portal."))
                Exit Sub
            End If

            ' Only a package accepted by fileNameValid is sent. Its path goes into global_path,
            ' which is then passed as the payload of the write job.
            If fileNameValid(appcachedir) Then
                global_path = appcachedir

                FwUpdateShowProgressBar()

                ' The device poller is halted, and 500 ms pass before the package write is queued.
                ' The actual update is driven by the FwUpdatePackageSentDoUpdate callback once
                ' "DIAG:FW:DATA" has been sent.
                apsinpoll.Halt()
                Thread.Sleep(500)
                apc.AJob(New APWRITEBD("DIAG:FW:DATA", AddressOf FwUpdatePackageSentDoUpdate, global_path))
                Exit Sub
            End If
            MsgBox(LanguageHelper.getStringInCurrentLanguage("An error occured - Please try again later or download from your customer portal."))

        End If
    End Sub
    Public Sub checkForUpdateFirmware(info As String, FWVersion As String, model As String, ctrl As Control, fwcbm As fwcb)
        Dim myStr As String = ""
        Try
            Dim dlm As String()
            Dim sem As String()
            If info <> "" Then
                ' Lines are split on LF only, and any CR and LF left in a line are stripped, so
                ' both LF and CRLF lists are parsed.
                dlm = info.Split(New Char() {CType(ControlChars.Lf, Char)})
                For Each line As String In dlm
                    info = line

                    line = line.Replace(Chr(13), "")
                    line = line.Replace(Chr(10), "")
                    If Not line.StartsWith("#") Then
                        sem = line.Split(New Char() {CType(",", Char)})
                        If sem.Length = 7 Then
                            ' A line matches when its kind is "FW", its model equals the connected
                            ' model and compareFirmwareVersion reports the server version as
                            ' newer.
                            If sem(0) = "FW" And sem(1) = model Then
                                If compareFirmwareVersion(FWVersion, sem(3)) Then
                                    ' The callback runs on ctrl's UI thread with the whole field
                                    ' array, and only the first matching line triggers it.
                                    ctrl.Invoke(fwcbm, New Object() {sem})
                                    Exit For
                                End If



                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As ArgumentOutOfRangeException
            MsgBox("Argument Out of Range myStr:" & myStr)
        Catch ex As Exception
            MsgBox("Unknown Exception")
        End Try
    End Sub


    ''' <summary>
    ''' Exceptions from WebClient are rethrown unchanged, so each caller decides which message to
    ''' show.
    ''' </summary>
    Public Sub DownloadFile(_URL As String, _SaveAs As String)

        Try
            Dim _WebClient As New System.Net.WebClient()
            _WebClient.DownloadFile(_URL, _SaveAs)
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' The address counts as reachable only when GetResponse returns without throwing; any
    ''' exception, including an error status from the server, yields False.
    ''' </summary>
    Public Function CheckAddress(URL As String) As Boolean
        Try
            Dim myRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
            Dim myResponse As System.Net.WebResponse = myRequest.GetResponse()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The form is branded by GuiSupplier, and each branch sets logo, icon, search button text,
    ''' tooltips, title, selection colors and help URL. An unmatched supplier leaves the designer
    ''' defaults untouched. Only the third branch sends its texts through LanguageHelper.
    ''' </summary>
    Private Sub recolerGui()
        If GuiSupplier = "Torrance" Then
            Me.PictureBox1.BackgroundImage = My.Resources.NSI_Logo_132
            Me.ToolStripButton3.Text = "Find Panther"
            Me.ToolTip1.ToolTipTitle = "SIGNAL GENERATOR GUI Help:"
            Me.ToolTip1.SetToolTip(Me.btnreset, "Reset the SIGNAL GENERATOR System.")
            Me.ToolTip1.SetToolTip(Me.btnrestart, "Restart the SIGNAL GENERATOR Controller completely.")
            ' Builds other than GUIVERSIONS.STANDARD get a suffix after the version in the title:
            ' " D" here, and the localized "Debug" in the third branch.
            If GuiVersion = GUIVERSIONS.STANDARD Then
                Me.Text = "SIGNAL GENERATOR GUI " + sVersion
            Else
                Me.Text = "SIGNAL GENERATOR GUI " + sVersion + " D"
            End If
            Me.pbaplogo.BackgroundImage = My.Resources.NSI_Logo_132
            Me.Icon = My.Resources.NSI
            Me.pbaplogo.Size = New Size(55, 32)
            colorSelectedBackground = Color.Red
            colorSelectedForeground = Color.Bisque
            Me.HelpProvider1.HelpNamespace = "http://www.supplier-c.example"
        End If

        If GuiSupplier = "Berkeley" Then
            Me.PictureBox1.BackgroundImage = My.Resources.blue_GARNOTIX_logo
            Me.ToolStripButton3.Text = "Find MODEL 8XX"
            Me.ToolTip1.ToolTipTitle = "SIGNAL GENERATOR GUI Help:"
            Me.ToolTip1.SetToolTip(Me.btnreset, "Reset the SIGNAL GENERATOR System.")
            Me.ToolTip1.SetToolTip(Me.btnrestart, "Restart the SIGNAL GENERATOR Controller completely.")
            If GuiVersion = GUIVERSIONS.STANDARD Then
                Me.Text = "SIGNAL GENERATOR GUI " + sVersion
            Else
                Me.Text = "SIGNAL GENERATOR GUI " + sVersion + " D"
            End If
            Me.pbaplogo.BackgroundImage = My.Resources.blue_GARNOTIX_logo
            Me.Icon = My.Resources.blue_GARNOTIX_logo1
            Me.pbaplogo.Size = New Size(73, 32)
            colorSelectedBackground = Color.MediumBlue
            colorSelectedForeground = Color.AliceBlue
            Me.HelpProvider1.HelpNamespace = "http://www.supplier-b.example"
        End If

        If GuiSupplier = "Zurich" Then
            Me.PictureBox1.BackgroundImage = My.Resources.alrolor_logo
            Me.ToolStripButton3.Text = LanguageHelper.getStringInCurrentLanguage("Find APSIN")
            Me.ToolTip1.ToolTipTitle = LanguageHelper.getStringInCurrentLanguage("SIGNAL GENERATOR GUI Help:")
            Me.ToolTip1.SetToolTip(Me.btnreset, LanguageHelper.getStringInCurrentLanguage("Reset the SIGNAL GENERATOR System."))
            Me.ToolTip1.SetToolTip(Me.btnrestart, LanguageHelper.getStringInCurrentLanguage("Fully restart the SIGNAL GENERATOR Controller."))
            If GuiVersion = GUIVERSIONS.STANDARD Then
                Me.Text = LanguageHelper.getStringInCurrentLanguage("ALROLOR SIGNAL GENERATOR GUI") + " " + sVersion
            Else
                Me.Text = LanguageHelper.getStringInCurrentLanguage("ALROLOR SIGNAL GENERATOR GUI") + " " + sVersion + " " + LanguageHelper.getStringInCurrentLanguage("Debug")
            End If
            Me.pbaplogo.BackgroundImage = My.Resources.alrolor_logo
            Me.pbaplogo.Size = New Size(100, 65)
            Me.colorSelectedForeground = Color.Bisque
            Me.colorSelectedBackground = Color.Red
            Me.Icon = My.Resources.Alrolor_Icon
            Me.HelpProvider1.HelpNamespace = "https://www.maker.example/downloads/manuals/"
        End If
    End Sub
    ''' <summary>
    ''' Runs one enumeration on the calling thread. A failed find_device only shows a message, and
    ''' whatever list was filled is still sorted, stored in ProtectedList and shown.
    ''' </summary>
    Public Sub search_devices()

        Dim dev_list As DeviceList = New DeviceList()
        'enumerate and create DeviceList
        If APSINcomm.ALLCOMobj.find_device(dev_list, scanGPIBbox.Checked, default_network_interface) <> ViStatus.VI_SUCCESS Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Error retrieving device list"))
        End If
        sort_deviceList(dev_list)

        ProtectedList.setList(dev_list)

        update_listview(dev_list)

    End Sub

    ''' <summary>
    ''' var selects the action: 0 only reads, 1 clears and 2 sets the running flag. All of these
    ''' happen under DeviceListLock, and the result is the flag after the change, returned boxed,
    ''' which is why callers wrap it in CBool.
    ''' </summary>
    Public Function getSearchIsRunning(Optional ByVal var As Integer = 0)
        Dim retval As Boolean = False
        SyncLock DeviceListLock
            If (var = 1) Then
                search_is_running = False
            End If
            If (var = 2) Then
                search_is_running = True
            End If

            retval = search_is_running
        End SyncLock
        Return retval
    End Function

    ''' <summary>
    ''' Loops until the running flag is cleared. Each pass enumerates and sorts; the sort matters
    ''' because compareList compares by position. The list is pushed to the UI only when it differs
    ''' from ProtectedList, which avoids redrawing an unchanged view.
    ''' </summary>
    Private Sub searchDevice(crtl As Control, cbList As sdList, mode As Boolean)
        While True
            Dim dev_list As DeviceList = New DeviceList()
            'enumerate and create DeviceList
            If APSINcomm.ALLCOMobj.find_device(dev_list, mode, default_network_interface) <> ViStatus.VI_SUCCESS Then
                MsgBox(LanguageHelper.getStringInCurrentLanguage("Error retrieving device list"))
            End If

            sort_deviceList(dev_list)

            ' The flag is checked after enumeration, so a stop request that arrives during
            ' find_device discards that pass's result.
            If Not CBool(getSearchIsRunning(0)) Then
                Exit While
            End If


            If Not compareList(dev_list, ProtectedList.getList()) Then
                ProtectedList.setList(dev_list)
                crtl.Invoke(cbList, New Object() {dev_list})
            End If

            ' The find button flashes black/transparent and then blue/yellow around the 500 ms
            ' sleep, which also sets the minimum time between passes. All control access goes
            ' through Invoke because this runs off the UI thread.
            crtl.Invoke(New MethodInvoker(Sub()
                                              btnfind.ForeColor = Color.Black
                                              btnfind.BackColor = Color.Transparent
                                          End Sub))
            Thread.Sleep(500)
            crtl.Invoke(New MethodInvoker(Sub()
                                              btnfind.ForeColor = Color.Blue
                                              btnfind.BackColor = Color.Yellow
                                          End Sub))

            ' Columns are first fitted to content when rows exist and then to header size.
            ' AutoResizeColumns applies only the last style given, so the header fit is what
            ' remains.
            If CInt(crtl.Invoke(New Func(Of Integer)(Function() lv1.Items.Count))) > 0 Then
                lv1.Invoke(New resizeColumns(AddressOf lv1.AutoResizeColumns), New Object() {ColumnHeaderAutoResizeStyle.ColumnContent})
            End If

            lv1.Invoke(New resizeColumns(AddressOf lv1.AutoResizeColumns), New Object() {ColumnHeaderAutoResizeStyle.HeaderSize})
        End While

    End Sub

    Private Sub device_search_thread()
        searchDevice(crtlParent, New sdList(AddressOf update_listview), scanGPIBbox.Checked)
    End Sub
    ''' <summary>
    ''' Runs the same endless search loop on the timer's thread while aTimer is enabled, so this
    ''' handler returns only after the running flag is cleared.
    ''' </summary>
    Private Sub autoRefresh(sender As Object, e As ElapsedEventArgs)
        If aTimer.Enabled Then
            btnfind.ForeColor = Color.Blue
            btnfind.BackColor = Color.Yellow
            searchDevice(crtlParent, New sdList(AddressOf update_listview), scanGPIBbox.Checked)
        End If

    End Sub

    Private Sub autoSearch()

        ' The running flag is set before the new thread starts, so its first flag check does not
        ' end the loop at once. Any previous search thread is aborted and joined first, so at most
        ' one thread started here exists at a time.
        getSearchIsRunning(2)
        If my_search_Thread IsNot Nothing Then
            my_search_Thread.Abort()
            my_search_Thread.Join()
        End If
        btnfind.ForeColor = Color.Blue
        btnfind.BackColor = Color.Yellow

        my_search_Thread = New Thread(New ThreadStart(AddressOf device_search_thread))
        my_search_Thread.Start()
    End Sub

    Private Sub StopAutoSearch()

        ' The flag is cleared before the thread is aborted, so a loop that reaches its flag check
        ' exits by itself. Me.Update repaints the reset button colors at once.
        getSearchIsRunning(1)
        If my_search_Thread IsNot Nothing Then
            my_search_Thread.Abort()
            my_search_Thread.Join()
        End If
        scanGPIBbox.Enabled = True

        btnfind.ForeColor = Color.Black
        btnfind.BackColor = Color.Transparent
        Me.Update()

    End Sub
    ''' <summary>
    ''' The state must be an AutoResetEvent, and it is signalled once per call; the Object parameter
    ''' fits a timer or thread-pool callback.
    ''' </summary>
    Public Sub ast_cb(ByVal stateInfo As Object)
        Dim ast As AutoResetEvent = stateInfo
        ast.Set()

    End Sub
    'deviceList assignment
    Public Shared Sub sort_deviceList(ByRef my_device_list As DeviceList)
        Dim i As Integer

        Dim iNewLast As Integer
        Dim iLast As Integer = my_device_list.getMembers()

        ' bubble-sort the list
        While (iLast > 1)
            iNewLast = 1
            For i = 0 To iLast - 2
                Dim ip1 As String = my_device_list.Device(i).IP
                Dim ip2 As String = my_device_list.Device(i + 1).IP
                Dim num1 As Integer
                Dim num2 As Integer


                If ip1.Contains("USB") Then
                    num1 = i
                ElseIf ip1.Contains("GPIB") Then
                    num1 = i + 100
                Else
                    num1 = CInt(Strings.Right(ip1, ip1.Length - ip1.LastIndexOf(".") - 1)) + 1000
                End If

                If ip2.Contains("USB") Then
                    num2 = i
                ElseIf ip2.Contains("GPIB") Then
                    num2 = i + 100
                Else
                    num2 = CInt(Strings.Right(ip2, ip2.Length - ip2.LastIndexOf(".") - 1)) + 1000
                End If


                If num1 > num2 Then

                    Dim tmpDevice As Device

                    tmpDevice = my_device_list.Device(i)
                    my_device_list.Device(i) = my_device_list.Device(i + 1)
                    my_device_list.Device(i + 1) = tmpDevice

                    iNewLast = i + 1
                End If
            Next i


            iLast = iNewLast
        End While
    End Sub

    ''' <summary>
    ''' Lists are equal only with the same count and the same IP and DeviceName at every index, so
    ''' the same devices in a different order count as changed.
    ''' </summary>
    Public Shared Function compareList(list1 As DeviceList, list2 As DeviceList) As Boolean
        If list1.getDeviceCount() <> list2.getDeviceCount() Then Return False

        For i As Integer = 0 To list1.getDeviceCount() - 1
            If list1.getDeviceAt(i).IP <> list2.getDeviceAt(i).IP Or list1.getDeviceAt(i).DeviceName <> list2.getDeviceAt(i).DeviceName Then
                Return False
            End If
        Next


        Return True
    End Function
    Private Sub update_listview(my_device_list As DeviceList)
        Dim number_of_devices As Integer
        Dim i As Integer
        Dim deviceName As String
        Dim top_item As Integer

        top_item = 0
        number_of_devices = my_device_list.getDeviceCount()
        ' An empty device list leaves the current rows as they are; only the refresh and markAP
        ' below still run.
        If number_of_devices <> 0 Then

            ' The index of the top visible row is saved before the rows are cleared and restored
            ' afterwards if it still exists, so rebuilding the list keeps the scroll position.
            If (lv1.Items.Count > 0) Then
                top_item = lv1.TopItem.Index
            End If

            ' clear the listview
            lv1.Items.Clear()


            For i = 0 To my_device_list.getMembers() - 1
                ' IDs are renumbered to match the sorted order, and the first column shows ID+1.
                my_device_list.Device(i).ID = i
                Dim s As String = (my_device_list.Device(i).ID + 1).ToString() + ". " + my_device_list.Device(i).DeviceName + " - " + my_device_list.Device(i).IP

                lv1.Sorting = SortOrder.None
                lv1.Items.Add((my_device_list.Device(i).ID + 1).ToString())

                deviceName = my_device_list.Device(i).DeviceName
                ' A name containing brackets is shown as the text between the first "[" and the
                ' first "]", e.g. "Unit [X200]" is shown as "X200".
                If deviceName.Contains("[") Then
                    Dim start As Integer = deviceName.IndexOf("[")
                    Dim [end] As Integer = deviceName.IndexOf("]")
                    deviceName = deviceName.Substring(start + 1, [end] - start - 1)

                End If

                ' Subitems are added in the order name, serial number, IP, which defines the
                ' column layout after the number column.
                lv1.Items((lv1.Items.Count - 1)).SubItems.Add(deviceName)
                lv1.Items((lv1.Items.Count - 1)).SubItems.Add(my_device_list.Device(i).SerialNumber)
                lv1.Items((lv1.Items.Count - 1)).SubItems.Add(my_device_list.Device(i).IP)


            Next

            If lv1.Items.Count > top_item Then
                lv1.TopItem = lv1.Items(top_item)
            End If

        End If

        lv1.Refresh()

        markAP(apc.ConnectedIP, True)


    End Sub

    Private Sub me_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged, Me.Shown
        ' Keeps busyWin at a fixed offset of 200 by 150 pixels from the form's desktop position,
        ' both when the form first appears and whenever it moves.
        Me.busyWin.SetDesktopLocation((Me.DesktopLocation.X + 200), (Me.DesktopLocation.Y + 150))
    End Sub
End Class
