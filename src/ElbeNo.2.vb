' Sets up the main instrument-control form and handles its startup, update check, shutdown and
' reference-tab queries. The constructor builds the dialogs and helpers, hides controls that are
' only shown later, and builds a per-supplier data path that the port-settings objects use. The
' update search runs checkForUpdate, then passes the result through Invoke to a callback that
' shows or hides the toolbar. On closing, polling is halted before the comm link is closed, the
' form is saved, and the process is killed. When the reference tab is selected, status queries are
' queued on the shared comm object.
Option Explicit On

Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Drawing
Imports System.IO.Ports
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports MessagingToolkit.Barcode
Imports System.Windows.Media.Color
Imports System.Drawing.Color
Imports System.Diagnostics.Process
Imports ZipHelper
Imports System.Security.AccessControl
Imports System.IO.Compression
Imports ToolBox
Imports APComponents

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form
#Region "Declarations and constructor"
    Public Shared GuiVersion As GUIVERSIONS = GUIVERSIONS.STANDARD
    ''' <summary>
    ''' When True, the constructor calls requestDeviceConfiguration.
    ''' </summary>
    Public Shared noSetup As Boolean = True
    Public Shared DebugInhibitPoll As Boolean = False
    ' Zurich/Berkeley/Torrance
    Public Shared GuiSupplier As String = Application.CompanyName
    Public Shared str_mine As String() = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString.Split(".".ToCharArray)
    Public Shared sVersion As String = (str_mine(0) & "." & str_mine(1))
    Public Shared pulm_bits As String = ""
    Public Shared pulm_sBit As Integer = 0

    Public Shared GuiSupplierTitle As String = "GUI"
    Public Shared search_is_running As Boolean = False
    Private Shared mut As New System.Threading.Mutex
    Private Shared list_of_device As New ProtectedList
    Private WithEvents RCMFWDebugTimer As System.Windows.Forms.Timer
    Public WithEvents APSINsettings As New APSINsettings
    Public WithEvents InteractiveIODialog As InteractiveIO

    ''' <summary>
    ''' apc is created by its field initializer before this body runs, so it can be passed to
    ''' InteractiveIO here.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InteractiveIODialog = New InteractiveIO(apc)

        syncSweep = New SyncSweep
        uFunc = New APSINUnitFunctions
        ' getDeviceSettings is registered as a callback with the unit-function helper.
        uFunc.Register(AddressOf Me.getDeviceSettings)
        setNumberOfChannels(0)
        setTabPageStatus(tabs, tbFCP, False)
        setTabPageStatus(tabs_front, tab_dme, False)

        ' This stays hidden unless searchUpdatesCallback reports a newer version.
        AutoUpdateButton.Visible = False ' security
        If lookForIvi() Then
            gblancon.Text = LanguageHelper.getStringInCurrentLanguage("Detected Devices - USB available")
        Else
            gblancon.Text = LanguageHelper.getStringInCurrentLanguage("Detected Devices - no USB available")
        End If

        ' If GuiSupplier matches none of the three names below, the path stays at the bare
        ' LocalApplicationData folder.
        my_application_path = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)


        If GuiSupplier = "Zurich" Then my_application_path &= "/Sample Instruments/SignalGeneratorGui"
        If GuiSupplier = "Berkeley" Then my_application_path &= "/Example Labs/SignalGeneratorGui"
        If GuiSupplier = "Torrance" Then my_application_path &= "/Demo Technologies/SignalGeneratorGui"
        apAmIntFreq.Reshape()
        apAmDept.Reshape()
        If noSetup Then Me.requestDeviceConfiguration()
        ' Replace turns "us" into "µs" (Chr(181) is the micro sign) before the language lookup.
        ChirpSweTime.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Replace("us", "u", Chr(181)))
        ChirpRepetitionPeriod.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Replace("us", "u", Chr(181)))

        pulm_bits = "0000"
        pulm_sBit = 0
        recolerGui()
        lookForDebugMode()

        panelStatusRunning.Visible = False
        btnAttCalUpload.Visible = False
        Me.readDefaultNetworkInterfaceSetting()
        lv1.Columns(0).Width = 29
        lv1.Columns(1).Width = 170
        lv1.Columns(2).Width = 147
        lv1.Columns(3).Width = 155
        mySyncSweepData = New SyncSweepDataClass
        ' This must follow the path setup above, because both port-settings objects receive the
        ' final my_application_path.
        port_settings = New PortSettings(my_application_path)
        port_settings_window = New PortSettingsWindow(port_settings, my_application_path)
        fcp_list_editor = New fcpListEditor(apc, CType(selectedChannel, UInt32))
    End Sub


    Private Sub startUpdateSearch()
        searchForUpdates(Me, AddressOf searchUpdatesCallback)
    End Sub

    Private Sub searchForUpdates(ByVal ctrl As Control, ByVal callback As sd)
        ' checkForUpdate runs on the calling thread. Invoke then runs the callback on ctrl's UI
        ' thread and blocks until it returns.
        ctrl.Invoke(callback, checkForUpdate(getStrFromPage, True))
    End Sub

    ''' <summary>
    ''' When no update is found, the toolbar is hidden only if the channel-selection label is not
    ''' shown, so the toolbar stays visible while it has that other use.
    ''' </summary>
    Private Sub searchUpdatesCallback(ByVal newVersionFound As Boolean)
        If newVersionFound Then
            ToolStrip1.Visible = True
            Standard.Visible = True
            AutoUpdateButton.Visible = True ' security
            Exit Sub
        End If
        AutoUpdateButton.Visible = False ' security
        If Not ToolStripChanSelectionLbl.Visible Then
            Standard.Visible = False
            ToolStrip1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Without killAll only the current process is killed. With killAll, every process in the
    ''' snapshot taken at the start that has this process's name is killed.
    ''' </summary>
    Public Sub killprocess(Optional killAll As Boolean = False)
        Dim proclist() = System.Diagnostics.Process.GetProcesses()
        Dim currId As Integer = System.Diagnostics.Process.GetCurrentProcess.Id
        Dim mythreads As ProcessThreadCollection = System.Diagnostics.Process.GetCurrentProcess.Threads
        For Each x As ProcessThread In mythreads
            x?.Dispose()
        Next
        If Not killAll Then
            System.Diagnostics.Process.GetCurrentProcess().Kill()
        Else
            Dim sName As String = System.Diagnostics.Process.GetCurrentProcess.ProcessName
            For k As Integer = 0 To proclist.GetUpperBound(0)
                If proclist(k).ProcessName = sName Then proclist(k).Kill()
            Next
        End If
    End Sub

#End Region
#Region "comm object"
    Public WithEvents apc As New APSINcomm(Me)
    ' poll object for polling comm to retrieve the device status
    Public WithEvents apsinpoll As New APSINpoll(apc)
    Public WithEvents unitFunctionsEv As New APSINUnitFunctions
#End Region
#Region "COMMON functions"
    ''' <summary>
    ''' Polling is halted before the connection closes, so the poller does not use a closed link.
    ''' killprocess ends the process, so it must come last, after saveform.
    ''' </summary>
    Private Sub ElbeNo_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        If apc.connected Then apsinpoll.Halt() : apc.close(CBool(scanGPIBbox.Checked))
        saveform()
        killprocess()
    End Sub

    Private Sub tabs_Selected(ByVal sender As Object, ByVal e As TabControlEventArgs) Handles tabs.Selected
        If tabs.SelectedTab.Name = "tbReference" Then
            ' Each query is queued with its own callback, which handles the reply.
            apc.AJob(New APQUERY("ROSC:EXT:FREQ?", AddressOf QueryRefFreqCallback))
            apc.AJob(New APQUERY("ROSC:SOUR?", AddressOf QueryRefSourCallback))
            apc.AJob(New APQUERY("ROSC:OUTP?", AddressOf QueryRefOutpCallback))
        End If
        ' A dual-channel unit also gets the source and output queries for the second source.
        If tabs.SelectedTab.Name = "tbReference" And isDual Then
            apc.AJob(New APQUERY("SOUR2:ROSC:SOUR?", AddressOf QueryRefSourCallbackb))
            apc.AJob(New APQUERY("SOUR2:ROSC:OUTP?", AddressOf QueryRefOutpCallbackb))
        End If
    End Sub

#End Region

End Class 'ElbeNo
