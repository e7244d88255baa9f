' Declares the state of a Windows Forms window class that is split across partial files: runtime
' flags, cached numeric settings, helper windows, callbacks and the designer's control fields.
' Fields with a New initializer are built when the form is constructed, namely ethc, busyWin,
' sweepwin, conflictsList, device_list, aTimer and DeviceListLock. Every other field stays
' Nothing, zero or False until another part of the class assigns it. Control fields are declared
' WithEvents, so event handlers in other partial parts can bind to them through Handles clauses.
' Two Win32 scroll-bar functions and their bar-selector constants are also declared here.
Imports System.IO
Imports APASDK
Imports apcontrol.apcontrol

Imports System.Threading
Imports ZipHelper
Imports System.Timers
Imports System.Linq
Imports MessagingToolkit.Barcode
Imports Microsoft.VisualBasic.FileIO
Imports System.DirectoryServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and set by its initializer to "English" at construction, so code outside this class
    ''' can read or replace it before or after the form is shown.
    ''' </summary>
    Public language As String = "English"
    ''' <summary>
    ''' Like every Boolean flag in this class without an initializer, this starts False, so any
    ''' feature it gates is off until something sets it.
    ''' </summary>
    Private InputsEnabled As Boolean
    Private DebugLastPuts As String
    ''' <summary>
    ''' Starts at 0, which is also the index of the first tab. A stored value of 0 therefore cannot
    ''' by itself tell "first tab chosen" apart from "never recorded".
    ''' </summary>
    Private tabsLastSelectedIndex As Integer
    Private WasValidatedOnce As Boolean

    Public RecvString As String ' The string with received data

    ''' <summary>
    ''' Both public Doubles start at 0 and can be written from outside the class. Code that divides
    ''' by either one must allow for that starting value.
    ''' </summary>
    Public i_stepSize As Double
    Public i_stopFreq As Double

    ''' <summary>
    ''' The frequency is kept as text while the power is kept as a Double, so the two need different
    ''' parsing and comparison handling.
    ''' </summary>
    Private Freq As String
    Private Pow As Double

    ''' <summary>
    ''' Helper windows. ethc, busyWin and sweepwin are created with the form; the others stay
    ''' Nothing until a window is created and assigned.
    ''' </summary>
    Private ethc As New ethconf
    ''' <summary>
    ''' Public, unlike ethc, so other classes can reach this window object directly.
    ''' </summary>
    Public busyWin As New APSINBusyWin
    Private ListEdit As APSINListEditor 'declare class variable for listEditor here
    Private autocalwin As autocal 'declare class variable for autocal here
    ''' <summary>
    ''' Public and created with the form, so other classes can use this table window from the moment
    ''' the form exists.
    ''' </summary>
    Public sweepwin As New sweeptbl 'declare class variable for frequency sweep table
    Private frd As fread
    Private fsd As fsend
    Private rfbool As Boolean
    Private refmode As Boolean
    Private ListValid As Boolean
    Private ListPoin As Integer

    Private DebugPollSusp As Boolean

    Private PowAlc As Boolean

    ''' <summary>
    ''' Both delegate fields hold Nothing until a handler is assigned. Calling Invoke on one before
    ''' that throws a NullReferenceException.
    ''' </summary>
    Private GetApsinModelCompletedCb As DelGetApsinModelCompletedCb
    Private GetPowCrossingCb As DelGetPowCrossingCb
    Private deviceInfoDialog As DeviceInfoDialog
    Private aboutBox As AboutBox
    Private showBusyWin As Boolean

    Private isAPGEN As Boolean
    Private isAPVSG As Boolean
    Private isAPGEN3000 As Boolean
    Private isAPPH As Boolean
    ''' <summary>
    ''' Starts False like the other model flags above. Nothing in this declaration stops more than
    ''' one of them from being True at the same time.
    ''' </summary>
    Private isAPMSXXGorDDS2AorAPULNorAPSYN140 As Boolean

    ''' <summary>
    ''' VB applies the trailing As clause to every name in the list, so all three of these are
    ''' Object, not Boolean. Each holds Nothing until assigned, and testing one in an If relies on a
    ''' late-bound conversion of whatever value was stored.
    ''' </summary>
    Private isDual, hasOptionFS, hasOptionSOC As Object
    ''' <summary>
    ''' Both Integers start at 0, so a channel count of 0 is what the form holds before any device
    ''' information has been stored.
    ''' </summary>
    Private nChannels As Integer
    Private selectedChannel As Integer
    Private isRoscOutpDiff As Boolean
    Private apsyn As Boolean
    Private noIlsVor As Boolean

    ''' <summary>
    ''' Nothing until assigned. String checks on it should treat Nothing and empty alike.
    ''' </summary>
    Private adressToReconnect As String

    Private silentSet As Boolean ' Don't send command when changing values
    ''' <summary>
    ''' Holds Nothing until a thread object is created and assigned. Checking IsAlive on it before
    ''' then throws.
    ''' </summary>
    Private my_search_Thread As System.Threading.Thread

    Private mySyncSweepData As SyncSweepDataClass

    Private serialNumReceived As Integer 'keep track of which serial numbers have been received from the unit for the getSerialNumber method. This is added to handle multiple simultaneous returns from a single command.

    Private dme_settings_click_handled As Boolean

    ''' <summary>
    ''' An Enum field starts at the member whose value is zero, if the enum defines one.
    ''' </summary>
    Private SweListMod As SLMEnum


    Private RCMFWDebugState As Integer 'SET IN THE FILE APCONTROL.VB: 0 = STATE_SEND_LENGTH_COMMAND 1 = STATE_START_SENDING
    Public DebugVersion As Boolean

    ''' <summary>
    ''' Fully qualified because System.Threading and System.Timers are both imported next to Windows
    ''' Forms, which makes a bare Timer ambiguous. A Windows Forms timer raises Tick on the UI
    ''' thread, and this field stays Nothing until a timer is created and assigned.
    ''' </summary>
    Private PulmSendTimer As System.Windows.Forms.Timer

    Private autoref As Boolean
    Private autosend As Boolean

    Private pg As Integer 'used for fetaure: auto-read of status for FM deviation and sensitivity, to give a chance to power to increase or decrease in order to apply FM properly

    Private EnableAutoSend As Boolean

    ' This stores the current progress dialog we have open (if any)
    Private ProgressObj As Progress

    Private apFmPmCal As APSINFMPMCAL


    ''' <summary>
    ''' Starts False, so the quiet behaviour it names is off by default.
    ''' </summary>
    Private ForceQuiet As Boolean
    ''' <summary>
    ''' Public, so callers outside this class may read the list of blocking conflicts.
    ''' </summary>
    Public conflictsList As New System.Collections.Generic.List(Of String)
    ''' <summary>
    ''' Public and created with the form, so outside callers hold a reference to the same list
    ''' object the form uses.
    ''' </summary>
    Public device_list As New DeviceList
    Private global_path As String

    Private modulation As String

    ''' <summary>
    ''' The deviation and sensitivity values and their maxima below all start at 0. A maximum read
    ''' before it is set therefore caps everything at 0.
    ''' </summary>
    Private fmDev As Double
    Private fmSens As Double
    Private pmDev As Double
    Private pmSens As Double

    Private fmDevMax As Double
    Private fmSensMax As Double
    Private pmDevMax As Double
    Private pmSensMax As Double
    ''' <summary>
    ''' The minimum and maximum both start at 0, so before they are set any range check built from
    ''' them admits only 0.
    ''' </summary>
    Private chirTimeMin As Double
    Private chirTimeMax As Double

    Private queryOptionalAnswer As String
    Private queryOptionalCommand As String
    ''' <summary>
    ''' Created with the form. Unlike the Windows Forms timer above, a System.Timers.Timer raises
    ''' Elapsed on a thread-pool thread by default, so a handler that touches controls must marshal
    ''' back with Invoke or BeginInvoke.
    ''' </summary>
    Private aTimer As New System.Timers.Timer
    ''' <summary>
    ''' Every access to the guarded data must lock this same object for the lock to mean anything.
    ''' </summary>
    Private DeviceListLock As New Object
    ''' <summary>
    ''' The field initializer runs during construction, before the rest of the constructor body. It
    ''' stores a reference to the form object itself even though child controls may not exist yet.
    ''' </summary>
    Public crtlParent As Control = Me

    Private startup As Boolean
    ''' <summary>
    ''' Color is a Structure, so both fields start as Color.Empty until a real color is assigned.
    ''' </summary>
    Private colorSelectedForeground As Color
    Private colorSelectedBackground As Color
    ''' <summary>
    ''' Both deltas start at 0, so an offset between channels built from them is zero until they are
    ''' written.
    ''' </summary>
    Private deltaApfreq1_2 As Double
    Private deltaApphase1_2 As Double
    Private my_application_path As String
    ''' <summary>
    ''' Nothing until assigned. Any call through it before then throws a NullReferenceException.
    ''' </summary>
    Private uFunc As APSINUnitFunctions

    Private syncSweep As SyncSweep
    Private port_settings_window As PortSettingsWindow
    Private port_settings As PortSettings

    Private fcp_list_editor As fcpListEditor
    Private is_fcp_freq_mode_armed As Boolean
    Private is_fcp_ampl_mode_armed As Boolean
    Private is_fcp_list_mode_armed As Boolean


    ''' <summary>
    ''' These four record the last values that were set and start at 0. A comparison against them
    ''' before any set treats 0 as the previous value.
    ''' </summary>
    Private last_set_dme_pulse_width As Double
    Private last_set_dme_pulse_rise_time As Double
    Private last_set_dme_pulse_fall_time As Double
    Private last_set_dme_pulse_pair_spacing As Double

    Private rbRefOutp100Y As Integer 'used for auto-center of tbrefOutp100
    Private default_network_interface As Integer

    Private ref_lock_valid As Boolean 'used to save the result of GetRefLock, until one of the tabs is selected again

    ''' <summary>
    ''' Auto lets the runtime choose the ANSI or Unicode entry point for the platform. In the Win32
    ''' API this returns the current scroll-box position of the bar chosen by nBar on the window
    ''' hWnd, and 0 if the call fails.
    ''' </summary>
    Declare Auto Function GetScrollPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nBar As Integer) As Integer

    ''' <summary>
    ''' No As clause is given, so each constant takes its type from its literal, which here is
    ''' Integer. The values 0 and 1 match the Win32 nBar selectors for a window's horizontal and
    ''' vertical scroll bars.
    ''' </summary>
    Const SB_HORZ = &H0, SB_VERT = &H1
    ''' <summary>
    ''' In the Win32 API this moves only the scroll box and returns its previous position. It does
    ''' not scroll the window's contents, and bRedraw True asks for the bar to be repainted.
    ''' </summary>
    Private Declare Function SetScrollPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nBar As Integer, ByVal nPos As Integer, ByVal bRedraw As Boolean) As Integer

    ''' <summary>
    ''' These counters start at 0. In Double arithmetic, dividing by a zero total gives NaN for 0/0
    ''' or Infinity for 5/0 instead of throwing, so a ratio computed before the total is set is not
    ''' a usable number.
    ''' </summary>
    Private FwUpdateTransfer As Boolean
    Private FwUpdateTimeTotalS As Double
    Private FwUpdateTimePassedS As Double
    Private myFwBusyWin As FWBusyWin

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls visible within the assembly. WithEvents moves any Handles-bound
    ''' handlers to whatever object is assigned to the field later.
    ''' </summary>
    Friend WithEvents UpdateFirmwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opffirmware As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents RadioButton11 As RadioButton
    Friend WithEvents RadioButton12 As RadioButton
    Friend WithEvents btnreset As Button
    Friend WithEvents btnrestart As Button
    Friend WithEvents btnadread As Button
    Friend WithEvents btnddswrite As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents txtserialsend As TextBox
    Friend WithEvents lblserialsend As Label
    Friend WithEvents btnserialsend As Button
    ''' <summary>
    ''' The top-level tab control. tabsLastSelectedIndex above is an index into its TabPages.
    ''' </summary>
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tbctrl As System.Windows.Forms.TabPage
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnnetconf As System.Windows.Forms.Button
    Friend WithEvents gblancon As System.Windows.Forms.GroupBox
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbCW As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnrfonoff As System.Windows.Forms.Button
    Friend WithEvents gbfrequency As System.Windows.Forms.GroupBox
    Friend WithEvents gbpower As System.Windows.Forms.GroupBox
    Friend WithEvents tbsweep As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A tab control nested inside the sweep page, holding the frequency, power and list sweep
    ''' pages declared below.
    ''' </summary>
    Friend WithEvents sweepTabGroup As System.Windows.Forms.TabControl
    Friend WithEvents tbfsweep As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblstime_unit As System.Windows.Forms.Label
    Friend WithEvents lblsstep_unit As System.Windows.Forms.Label
    Friend WithEvents btnsweep As System.Windows.Forms.Button
    Friend WithEvents lblstepfsweep As System.Windows.Forms.Label
    Friend WithEvents lbltimesweep As System.Windows.Forms.Label
    Friend WithEvents lblstopfsweep As System.Windows.Forms.Label
    Friend WithEvents tbpsweep As System.Windows.Forms.TabPage
    Friend WithEvents cbSweDelAuto_tbPow As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblpt_unit As System.Windows.Forms.Label
    Friend WithEvents btnpsweep As System.Windows.Forms.Button
    Friend WithEvents lblpstep As System.Windows.Forms.Label
    Friend WithEvents lblpt As System.Windows.Forms.Label
    Friend WithEvents lblpstop As System.Windows.Forms.Label
    Friend WithEvents gbprepetitionmode As System.Windows.Forms.GroupBox
    Friend WithEvents gbpsweepmode As System.Windows.Forms.GroupBox
    Friend WithEvents rbplinear As System.Windows.Forms.RadioButton
    Friend WithEvents lblpstart As System.Windows.Forms.Label
    Friend WithEvents tblsweep As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cbPowModeList As System.Windows.Forms.CheckBox
    Friend WithEvents cbFreqModeList As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbLsweepRand As System.Windows.Forms.RadioButton
    Friend WithEvents rbTrigOutVal As System.Windows.Forms.RadioButton
    Friend WithEvents FreqSweepBlanCb As System.Windows.Forms.CheckBox
    Friend WithEvents ListSweepBlanCb As System.Windows.Forms.CheckBox
    Friend WithEvents lblAlcdacVal As System.Windows.Forms.Label
    Friend WithEvents tbSyncSweep As TabPage
    Friend WithEvents btnSyncSweepSettings As Button
    Friend WithEvents btnStartSyncSweep As Button
    Friend WithEvents Label45 As Label
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents triggerFreqCWCheckbox As CheckBox
    Friend WithEvents CWTriggerApplyFreqBtn As Button
    Friend WithEvents tsmiSelftest As ToolStripMenuItem
    Friend WithEvents gbPulmAlcHold As GroupBox
    Friend WithEvents rbPulmAlcHoldOff As RadioButton
    Friend WithEvents rbPulmAlcHoldOn As RadioButton
    Friend WithEvents btnRefLockCheck As Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ChirpRepetitionPeriodPanel As System.Windows.Forms.Panel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' A custom control type from the apcontrol assembly, unlike the standard Windows Forms
    ''' controls around it.
    ''' </summary>
    Friend WithEvents ChirpRepetitionPeriod As apcontrol.apc_small
    ''' <summary>
    ''' Serial-number page: each channel group and the unit group declare three text boxes with
    ''' suffixes a, b and c, plus unlabelled boxes and labels.
    ''' </summary>
    Friend WithEvents tbSerialNum As TabPage
    Friend WithEvents ch4SerialNum As GroupBox
    Friend WithEvents ch4SerialNum_c As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents ch4SerialNum_b As TextBox
    Friend WithEvents ch4SerialNum_a As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents ch2SerialNum As GroupBox
    Friend WithEvents ch2SerialNum_c As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents ch2SerialNum_b As TextBox
    Friend WithEvents ch2SerialNum_a As TextBox
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents ch3SerialNum As GroupBox
    Friend WithEvents ch3SerialNum_c As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents ch3SerialNum_b As TextBox
    Friend WithEvents ch3SerialNum_a As TextBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents ch1SerialNum As GroupBox
    Friend WithEvents ch1SerialNum_c As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents ch1SerialNum_b As TextBox
    Friend WithEvents ch1serialNum_a As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents unitSerialNum As GroupBox
    Friend WithEvents unitSerialNum_c As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents unitSerialNum_b As TextBox
    Friend WithEvents unitSerialNum_a As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents btnUpdateSerialNum As Button
    Friend WithEvents rb_dme_filter_cos2 As RadioButton
    Friend WithEvents rb_dme_filter_cos As RadioButton
    Friend WithEvents rb_dme_filter_gauss As RadioButton
    Friend WithEvents rb_dme_filter_linear As RadioButton
    Friend WithEvents btn_dme_rf_state As Button
    Friend WithEvents btn_dme_state As Button
    Friend WithEvents Panel11 As Panel
    Friend WithEvents btn_dme_delay_between_pulse_pairs_units As Button
    Friend WithEvents Label66 As Label
    ''' <summary>
    ''' Another apcontrol.apc_small input, placed inside Panel11 by the designer.
    ''' </summary>
    Friend WithEvents input_delay_between_pulse_pairs As apcontrol.apc_small
    Friend WithEvents btn_dme_remove_selected_delay_entry As Button
    Friend WithEvents lbx_dme_pulse_pair_delays As ListBox
    Friend WithEvents btn_dme_add_delay_entry As Button
    Friend WithEvents btn_dme_move_delay_entry_up As Button
    Friend WithEvents btn_dme_move_delay_entry_down As Button
    Friend WithEvents cb_clock_in As RadioButton
    Friend WithEvents gb_clk_output As GroupBox
    Friend WithEvents rb_clock_out_enable As RadioButton
    Friend WithEvents rb_clock_out_disable As RadioButton
    ''' <summary>
    ''' NumericUpDown holds a Decimal Value bounded by Minimum and Maximum. Assigning a Value
    ''' outside that range throws ArgumentOutOfRangeException, so values from the device may need
    ''' clamping before they are assigned.
    ''' </summary>
    Friend WithEvents FrSwPo As NumericUpDown
    Friend WithEvents FrSwRep As NumericUpDown
    Friend WithEvents FrSwDwTi As NumericUpDown
    Friend WithEvents FrSwOffT As NumericUpDown
    Friend WithEvents PwSwOfTi As NumericUpDown
    Friend WithEvents PwSwDwTi As NumericUpDown
    Friend WithEvents PwSwPo As NumericUpDown
    Friend WithEvents PowSweepBlanCb As CheckBox
    Friend WithEvents PwSwRep As NumericUpDown
    Friend WithEvents GroupBox16 As GroupBox
    ''' <summary>
    ''' Repetition count for the list sweep, paired with the checkbox on the next line, whose name
    ''' suggests an unlimited setting.
    ''' </summary>
    Friend WithEvents tbLSweepRep As NumericUpDown
    Friend WithEvents cbLSweepRepInf As CheckBox
    Friend WithEvents pbaplogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_milliseconds2 As System.Windows.Forms.Label
    Friend WithEvents label_milliseconds As System.Windows.Forms.Label
    Friend WithEvents label_microseconds2 As System.Windows.Forms.Label
    Friend WithEvents label_seconds2 As System.Windows.Forms.Label
    Friend WithEvents label_nanoseconds2 As System.Windows.Forms.Label
    Friend WithEvents label_microseconds As System.Windows.Forms.Label
    Friend WithEvents lbl_seconds As System.Windows.Forms.Label
    Friend WithEvents label_nanoseconds As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents DisableUpdateCheckingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnConnectTo As System.Windows.Forms.Button
    Friend WithEvents lblIgnoreDeviceConfig As System.Windows.Forms.Label
    Friend WithEvents gbPort As System.Windows.Forms.GroupBox
    Friend WithEvents tbPort As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents scanGPIBbox As System.Windows.Forms.CheckBox
    Friend WithEvents tbIPAddr As System.Windows.Forms.TextBox
    Friend WithEvents cbIgnoreDeviceConfig As System.Windows.Forms.CheckBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnfind As System.Windows.Forms.Button
    Friend WithEvents event_counter_groupbox As System.Windows.Forms.GroupBox
    Friend WithEvents groupbox_trigger_output_polarity As System.Windows.Forms.GroupBox
    Friend WithEvents trigger_outp_polarity_inverted As System.Windows.Forms.RadioButton
    Friend WithEvents trigger_outp_polarity_normal As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem_Language As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A combo box hosted in a ToolStrip, so its items and selection are reached through the
    ''' ToolStripComboBox members rather than a plain ComboBox.
    ''' </summary>
    Friend WithEvents ToolStripComboBox_Language As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents toolstrip_button_output_blanking As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolstrip_button_rf_state As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbPulmOutpBlanking As GroupBox
    Friend WithEvents rbPulmOutpBlankingOff As RadioButton
    Friend WithEvents rbPulmOutpBlankingOn As RadioButton
    Friend WithEvents toolstrip_button_rf_off_mode As ToolStripButton
    Friend WithEvents ContactSupportToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A HelpProvider attaches help text or help topics to controls and shows them when F1 is
    ''' pressed on a control that has them.
    ''' </summary>
    Friend WithEvents SupportProvider As HelpProvider
    Friend WithEvents rbRefOutp1GHz As RadioButton
    Friend WithEvents InfoToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents InteractiveIO_ToolStripItem As ToolStripMenuItem
    Friend WithEvents ImportConfigToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportConfigToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents SpecifyConnectionPortToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangeDefaultPortToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NetworkSettingsToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Paired picture and label controls, one pair for each reference-lock status indicator.
    ''' </summary>
    Friend WithEvents ext_ref_2_locked_status As PictureBox
    Friend WithEvents ext_ref_locked_status As PictureBox
    Friend WithEvents ext_ref_2_locked_status_text As Label
    Friend WithEvents ext_ref_locked_status_text As Label
    Friend WithEvents btnRefLockCheck2 As Button
    ''' <summary>
    ''' Another ToolStripComboBox. Its selection index is separate from the Integer selectedChannel
    ''' field above, so the two hold the same value only when code copies one into the other.
    ''' </summary>
    Friend WithEvents combobox_SelectedChannel As ToolStripComboBox

End Class
