Partial Class ElbeNo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElbeNo))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.txtRecv1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.status_text = New System.Windows.Forms.ToolStripStatusLabel
        Me.conn_text = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ImportConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecifyConnectionPortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeDefaultPortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DeviceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.ADReadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DDSWriteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InteractiveIO_ToolStripItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.UpdateFirmwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreFactorySettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSelftest = New System.Windows.Forms.ToolStripMenuItem
        Me.NetworkSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTipHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoconnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisableUpdateCheckingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_Language = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripComboBox_Language = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadCalibrationDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NetworkConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestartRabbitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.PowerONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ADReadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DDSWriteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.opf1 = New System.Windows.Forms.OpenFileDialog
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.toolstrip_button_output_blanking = New System.Windows.Forms.ToolStripButton
        Me.toolstrip_button_rf_state = New System.Windows.Forms.ToolStripButton
        Me.toolstrip_button_rf_off_mode = New System.Windows.Forms.ToolStripButton
        Me.pbaplogo = New System.Windows.Forms.PictureBox
        Me.Standard = New System.Windows.Forms.ToolStrip
        Me.ToolStripChanSelectionLbl = New System.Windows.Forms.ToolStripLabel
        Me.combobox_SelectedChannel = New System.Windows.Forms.ToolStripComboBox
        Me.AutoUpdateButton = New System.Windows.Forms.ToolStripButton
        Me.tabs = New System.Windows.Forms.TabControl
        Me.tbctrl = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label44 = New System.Windows.Forms.Label
        Me.btnDeviceCustomName = New System.Windows.Forms.Button
        Me.panelStatusRunning = New System.Windows.Forms.Panel
        Me.lblDeviceControl = New System.Windows.Forms.Label
        Me.lblStatusControl = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.labelMemory = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.labelConnections = New System.Windows.Forms.Label
        Me.btnnetconf = New System.Windows.Forms.Button
        Me.GPIBConf = New System.Windows.Forms.Button
        Me.gblancon = New System.Windows.Forms.GroupBox
        Me.btnConnectTo = New System.Windows.Forms.Button
        Me.lblIgnoreDeviceConfig = New System.Windows.Forms.Label
        Me.gbPort = New System.Windows.Forms.GroupBox
        Me.tbPort = New System.Windows.Forms.TextBox
        Me.lblPort = New System.Windows.Forms.Label
        Me.scanGPIBbox = New System.Windows.Forms.CheckBox
        Me.tbIPAddr = New System.Windows.Forms.TextBox
        Me.cbIgnoreDeviceConfig = New System.Windows.Forms.CheckBox
        Me.btnConnect = New System.Windows.Forms.Button
        Me.lv1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.btnfind = New System.Windows.Forms.Button
        Me.tbCW = New System.Windows.Forms.TabPage
        Me.CWTriggerApplyFreqBtn = New System.Windows.Forms.Button
        Me.btnModAll = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Apphase1 = New apcontrol.apc_small
        Me.btnrfonoff = New System.Windows.Forms.Button
        Me.gbfrequency = New System.Windows.Forms.GroupBox
        Me.Apfreq1 = New apcontrol.apc_freq
        Me.gbpower = New System.Windows.Forms.GroupBox
        Me.cbLoNoise = New System.Windows.Forms.CheckBox
        Me.Appwr1 = New apcontrol.apc_small
        Me.lblQuesPow = New System.Windows.Forms.Label
        Me.tbFCP = New System.Windows.Forms.TabPage
        Me.gbFCPBitMode = New System.Windows.Forms.GroupBox
        Me.rb8BitMode = New System.Windows.Forms.RadioButton
        Me.rb16BitMode = New System.Windows.Forms.RadioButton
        Me.gbFCPControlMode = New System.Windows.Forms.GroupBox
        Me.cbFCPSetAmp = New System.Windows.Forms.CheckBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.rbFreqMode = New System.Windows.Forms.RadioButton
        Me.rbListMode = New System.Windows.Forms.RadioButton
        Me.cbFCPSetFreq = New System.Windows.Forms.CheckBox
        Me.btnFCPModifyList = New System.Windows.Forms.Button
        Me.btnFCPEnable = New System.Windows.Forms.Button
        Me.tbCW2 = New System.Windows.Forms.TabPage
        Me.cbFreqLock = New System.Windows.Forms.CheckBox
        Me.cbPhaseLock = New System.Windows.Forms.CheckBox
        Me.btnModAllb = New System.Windows.Forms.Button
        Me.btnrfonoffb = New System.Windows.Forms.Button
        Me.btnPhaseSync = New System.Windows.Forms.Button
        Me.btnFreqSync = New System.Windows.Forms.Button
        Me.gbPhase2 = New System.Windows.Forms.GroupBox
        Me.Apphase2 = New apcontrol.apc_small
        Me.dpPhase1b = New System.Windows.Forms.GroupBox
        Me.Apphase1b = New apcontrol.apc_small
        Me.gbFreq2 = New System.Windows.Forms.GroupBox
        Me.apfreq2 = New apcontrol.apc_small
        Me.gbFreq1b = New System.Windows.Forms.GroupBox
        Me.apfreq1b = New apcontrol.apc_small
        Me.tbsweep = New System.Windows.Forms.TabPage
        Me.sweepTabGroup = New System.Windows.Forms.TabControl
        Me.tbfsweep = New System.Windows.Forms.TabPage
        Me.FrSwOffT = New System.Windows.Forms.NumericUpDown
        Me.FrSwDwTi = New System.Windows.Forms.NumericUpDown
        Me.FrSwPo = New System.Windows.Forms.NumericUpDown
        Me.FreqSweepBlanCb = New System.Windows.Forms.CheckBox
        Me.apfstopfreq = New apcontrol.apc_small
        Me.apfstartfreq = New apcontrol.apc_small
        Me.gbAlcSweFreq = New System.Windows.Forms.GroupBox
        Me.rbAlcHold_SweFreq = New System.Windows.Forms.RadioButton
        Me.rbAlcOn_SweFreq = New System.Windows.Forms.RadioButton
        Me.btnRFOnOff1 = New System.Windows.Forms.Button
        Me.cbSweDelAuto_tbFreq = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblstime_unit = New System.Windows.Forms.Label
        Me.lblsstep_unit = New System.Windows.Forms.Label
        Me.btnsweep = New System.Windows.Forms.Button
        Me.lblstepfsweep = New System.Windows.Forms.Label
        Me.lbltimesweep = New System.Windows.Forms.Label
        Me.lblstopfsweep = New System.Windows.Forms.Label
        Me.gbrepetitionmode = New System.Windows.Forms.GroupBox
        Me.FrSwRep = New System.Windows.Forms.NumericUpDown
        Me.FrSwInf = New System.Windows.Forms.CheckBox
        Me.lblstartfsweep = New System.Windows.Forms.Label
        Me.gbsweepmode = New System.Windows.Forms.GroupBox
        Me.FrSwRand = New System.Windows.Forms.CheckBox
        Me.rblog = New System.Windows.Forms.RadioButton
        Me.rblinear = New System.Windows.Forms.RadioButton
        Me.tbpsweep = New System.Windows.Forms.TabPage
        Me.PwSwOfTi = New System.Windows.Forms.NumericUpDown
        Me.PwSwDwTi = New System.Windows.Forms.NumericUpDown
        Me.PwSwPo = New System.Windows.Forms.NumericUpDown
        Me.PowSweepBlanCb = New System.Windows.Forms.CheckBox
        Me.apPowStop = New apcontrol.apc_small
        Me.apPowStar = New apcontrol.apc_small
        Me.gbAlcSwePow = New System.Windows.Forms.GroupBox
        Me.rbAlcHold_SwePow = New System.Windows.Forms.RadioButton
        Me.rbAlcOn_SwePow = New System.Windows.Forms.RadioButton
        Me.btnRFOnOff2 = New System.Windows.Forms.Button
        Me.cbSweDelAuto_tbPow = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblpt_unit = New System.Windows.Forms.Label
        Me.btnpsweep = New System.Windows.Forms.Button
        Me.lblpstep = New System.Windows.Forms.Label
        Me.lblpt = New System.Windows.Forms.Label
        Me.lblpstop = New System.Windows.Forms.Label
        Me.gbprepetitionmode = New System.Windows.Forms.GroupBox
        Me.PwSwRep = New System.Windows.Forms.NumericUpDown
        Me.PwSwInf = New System.Windows.Forms.CheckBox
        Me.gbpsweepmode = New System.Windows.Forms.GroupBox
        Me.rbplinear = New System.Windows.Forms.RadioButton
        Me.lblpstart = New System.Windows.Forms.Label
        Me.tblsweep = New System.Windows.Forms.TabPage
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.tbLSweepRep = New System.Windows.Forms.NumericUpDown
        Me.cbLSweepRepInf = New System.Windows.Forms.CheckBox
        Me.ListSweepBlanCb = New System.Windows.Forms.CheckBox
        Me.gbAlcSweList = New System.Windows.Forms.GroupBox
        Me.rbAlcHold_SweList = New System.Windows.Forms.RadioButton
        Me.rbAlcOn_SweList = New System.Windows.Forms.RadioButton
        Me.btnListEditor = New System.Windows.Forms.Button
        Me.btnRFOnOff3 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cbPowModeList = New System.Windows.Forms.CheckBox
        Me.cbFreqModeList = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rbLsweepRand = New System.Windows.Forms.RadioButton
        Me.rbLsweepUp = New System.Windows.Forms.RadioButton
        Me.rbLsweepDown = New System.Windows.Forms.RadioButton
        Me.btnLsweepSend = New System.Windows.Forms.Button
        Me.btnLsweep = New System.Windows.Forms.Button
        Me.tbSyncSweep = New System.Windows.Forms.TabPage
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.btnStartSyncSweep = New System.Windows.Forms.Button
        Me.btnSyncSweepSettings = New System.Windows.Forms.Button
        Me.tbMod = New System.Windows.Forms.TabPage
        Me.tabs_front = New System.Windows.Forms.TabControl
        Me.tbPulm = New System.Windows.Forms.TabPage
        Me.cbPulmPolExt = New System.Windows.Forms.CheckBox
        Me.gbPulmOutpBlanking = New System.Windows.Forms.GroupBox
        Me.rbPulmOutpBlankingOff = New System.Windows.Forms.RadioButton
        Me.rbPulmOutpBlankingOn = New System.Windows.Forms.RadioButton
        Me.gbPulmAlcHold = New System.Windows.Forms.GroupBox
        Me.rbPulmAlcHoldOff = New System.Windows.Forms.RadioButton
        Me.rbPulmAlcHoldOn = New System.Windows.Forms.RadioButton
        Me.PulmTrainPanel = New System.Windows.Forms.Panel
        Me.btnPulmEditor = New System.Windows.Forms.Button
        Me.PulmEditorLbl = New System.Windows.Forms.Label
        Me.PulmWidPanel = New System.Windows.Forms.Panel
        Me.Appulsewidth1 = New apcontrol.apc_small
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.lbl_milliseconds2 = New System.Windows.Forms.Label
        Me.label_microseconds2 = New System.Windows.Forms.Label
        Me.label_seconds2 = New System.Windows.Forms.Label
        Me.label_nanoseconds2 = New System.Windows.Forms.Label
        Me.PulmPerPanel = New System.Windows.Forms.Panel
        Me.appwPulmIntPer = New apcontrol.apc_small
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.label_microseconds = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lbl_seconds = New System.Windows.Forms.Label
        Me.label_milliseconds = New System.Windows.Forms.Label
        Me.label_nanoseconds = New System.Windows.Forms.Label
        Me.PulseSelectorBox = New System.Windows.Forms.GroupBox
        Me.rbPSelectNonPer = New System.Windows.Forms.RadioButton
        Me.rbPSelectNorm = New System.Windows.Forms.RadioButton
        Me.btnRFOnOff4 = New System.Windows.Forms.Button
        Me.gbextpulse = New System.Windows.Forms.GroupBox
        Me.rbPulmInt = New System.Windows.Forms.RadioButton
        Me.rbPulmExt = New System.Windows.Forms.RadioButton
        Me.lblpulsewait = New System.Windows.Forms.Label
        Me.btnmod = New System.Windows.Forms.Button
        Me.tbAM = New System.Windows.Forms.TabPage
        Me.amPanelSend = New System.Windows.Forms.Panel
        Me.apAmDept = New apcontrol.apc_small
        Me.lblAmDept = New System.Windows.Forms.Label
        Me.lblAmSens = New System.Windows.Forms.Label
        Me.apAmSens = New apcontrol.apc_small
        Me.amPanelFreq = New System.Windows.Forms.Panel
        Me.apAmIntFreq = New apcontrol.apc_small
        Me.lblAmIntFreq = New System.Windows.Forms.Label
        Me.btnAMStat = New System.Windows.Forms.Button
        Me.btnRFOnOff8 = New System.Windows.Forms.Button
        Me.amSourceBox = New System.Windows.Forms.GroupBox
        Me.rbAmSourInt = New System.Windows.Forms.RadioButton
        Me.rbAmSourExt = New System.Windows.Forms.RadioButton
        Me.lblQuesModAm = New System.Windows.Forms.Label
        Me.amShapeBox = New System.Windows.Forms.GroupBox
        Me.rbAmIntShapSine = New System.Windows.Forms.RadioButton
        Me.rbAmIntShapSqu = New System.Windows.Forms.RadioButton
        Me.tbFM = New System.Windows.Forms.TabPage
        Me.fmPanelFreq = New System.Windows.Forms.Panel
        Me.apFmPmFreq = New apcontrol.apc_small
        Me.Label32 = New System.Windows.Forms.Label
        Me.fmShapeBox = New System.Windows.Forms.GroupBox
        Me.rbFmRampDownShape = New System.Windows.Forms.RadioButton
        Me.rbFmFsShape = New System.Windows.Forms.RadioButton
        Me.rbFmRampUpShape = New System.Windows.Forms.RadioButton
        Me.rbFmTriangleShape = New System.Windows.Forms.RadioButton
        Me.rbFmSineShape = New System.Windows.Forms.RadioButton
        Me.fmPanelSens = New System.Windows.Forms.Panel
        Me.apFmSensDev = New apcontrol.apc_small
        Me.lblFmValue = New System.Windows.Forms.Label
        Me.fmSourBox = New System.Windows.Forms.GroupBox
        Me.rbFmpmSourInt = New System.Windows.Forms.RadioButton
        Me.rbFmpmSourExt = New System.Windows.Forms.RadioButton
        Me.btnRFOnOff5 = New System.Windows.Forms.Button
        Me.btnFmStat = New System.Windows.Forms.Button
        Me.gbFm = New System.Windows.Forms.GroupBox
        Me.rbFmCoupAc = New System.Windows.Forms.RadioButton
        Me.rbFmCoupDc = New System.Windows.Forms.RadioButton
        Me.tbPM = New System.Windows.Forms.TabPage
        Me.PmShapeBox = New System.Windows.Forms.GroupBox
        Me.rbPmRdShape = New System.Windows.Forms.RadioButton
        Me.rbPmSquShape = New System.Windows.Forms.RadioButton
        Me.rbPmRuShape = New System.Windows.Forms.RadioButton
        Me.rbPmTriShape = New System.Windows.Forms.RadioButton
        Me.rbPmSineShape = New System.Windows.Forms.RadioButton
        Me.pmSourceBox = New System.Windows.Forms.GroupBox
        Me.rbPmInt = New System.Windows.Forms.RadioButton
        Me.rbPmExt = New System.Windows.Forms.RadioButton
        Me.Label40 = New System.Windows.Forms.Label
        Me.pmPanelSens = New System.Windows.Forms.Panel
        Me.lblPmValue = New System.Windows.Forms.Label
        Me.apPmSensDev = New apcontrol.apc_small
        Me.pmPanelFreq = New System.Windows.Forms.Panel
        Me.pmFreq = New apcontrol.apc_small
        Me.Label36 = New System.Windows.Forms.Label
        Me.btnRFOnOff10 = New System.Windows.Forms.Button
        Me.btnPmStat = New System.Windows.Forms.Button
        Me.tbCHIRP = New System.Windows.Forms.TabPage
        Me.chirpDirBOx = New System.Windows.Forms.GroupBox
        Me.chirpBiDir = New System.Windows.Forms.CheckBox
        Me.chirpDirUp = New System.Windows.Forms.RadioButton
        Me.chirpDirDown = New System.Windows.Forms.RadioButton
        Me.ChirpRepetitionPeriodPanel = New System.Windows.Forms.Panel
        Me.Label47 = New System.Windows.Forms.Label
        Me.ChirpRepetitionPeriod = New apcontrol.apc_small
        Me.cbChirpBlankRF = New System.Windows.Forms.CheckBox
        Me.chirPanelCount = New System.Windows.Forms.Panel
        Me.chirpCountInf = New System.Windows.Forms.CheckBox
        Me.chirpCount = New System.Windows.Forms.NumericUpDown
        Me.Label43 = New System.Windows.Forms.Label
        Me.chirPanelFreq = New System.Windows.Forms.Panel
        Me.Label42 = New System.Windows.Forms.Label
        Me.ChirpCenterFreq = New apcontrol.apc_small
        Me.chirpPanelSpan = New System.Windows.Forms.Panel
        Me.Span = New System.Windows.Forms.Label
        Me.ChirpFreqSpan = New apcontrol.apc_small
        Me.chirpPanelTime = New System.Windows.Forms.Panel
        Me.Label41 = New System.Windows.Forms.Label
        Me.ChirpSweTime = New apcontrol.apc_small
        Me.btnRFOnOff9 = New System.Windows.Forms.Button
        Me.btnChirpStart = New System.Windows.Forms.Button
        Me.tbVOR = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label58 = New System.Windows.Forms.Label
        Me.btn_vor_id_send = New System.Windows.Forms.Button
        Me.gb_vor_rep_mode = New System.Windows.Forms.GroupBox
        Me.rb_vor_mode_periodic = New System.Windows.Forms.RadioButton
        Me.rb_vor_mode_continuous = New System.Windows.Forms.RadioButton
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.rb_vor_id_on = New System.Windows.Forms.RadioButton
        Me.rb_vor_id_off = New System.Windows.Forms.RadioButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.id_string = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Apc_VorBear = New apcontrol.apc_small
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Apc_VorAm1 = New apcontrol.apc_small
        Me.Apc_VorAm0 = New apcontrol.apc_small
        Me.Apc_VorFm = New apcontrol.apc_small
        Me.btnRFOnOff6 = New System.Windows.Forms.Button
        Me.btnVORstart = New System.Windows.Forms.Button
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.rbVorTest2 = New System.Windows.Forms.RadioButton
        Me.rbVorTest1 = New System.Windows.Forms.RadioButton
        Me.rbVorWest = New System.Windows.Forms.RadioButton
        Me.rbVorEast = New System.Windows.Forms.RadioButton
        Me.rbVorSouth = New System.Windows.Forms.RadioButton
        Me.rbVorMan = New System.Windows.Forms.RadioButton
        Me.rbVorNorth = New System.Windows.Forms.RadioButton
        Me.tbILS = New System.Windows.Forms.TabPage
        Me.btn_ils_id_send = New System.Windows.Forms.Button
        Me.gb_ils_rep_mode = New System.Windows.Forms.GroupBox
        Me.rb_ils_rep_mode_periodic = New System.Windows.Forms.RadioButton
        Me.rb_ils_rep_mode_continuous = New System.Windows.Forms.RadioButton
        Me.Label59 = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.rb_ils_id_on = New System.Windows.Forms.RadioButton
        Me.rb_ils_id_off = New System.Windows.Forms.RadioButton
        Me.Label60 = New System.Windows.Forms.Label
        Me.tb_ils_id_string = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Apc_IlsAm0 = New apcontrol.apc_small
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Apc_IlsAm1 = New apcontrol.apc_small
        Me.btnRFOnOff7 = New System.Windows.Forms.Button
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.rbIlsGs = New System.Windows.Forms.RadioButton
        Me.rbIlsLoc = New System.Windows.Forms.RadioButton
        Me.gpLocalizer = New System.Windows.Forms.GroupBox
        Me.rbLocFlag = New System.Windows.Forms.RadioButton
        Me.rbLocRight = New System.Windows.Forms.RadioButton
        Me.rbLocLeft = New System.Windows.Forms.RadioButton
        Me.rbLocMan = New System.Windows.Forms.RadioButton
        Me.rbLocCenterline = New System.Windows.Forms.RadioButton
        Me.ILSstart = New System.Windows.Forms.Button
        Me.gpGlidePath = New System.Windows.Forms.GroupBox
        Me.rbGsFlag = New System.Windows.Forms.RadioButton
        Me.rbGsDown = New System.Windows.Forms.RadioButton
        Me.rbGsUp = New System.Windows.Forms.RadioButton
        Me.rbGsMan = New System.Windows.Forms.RadioButton
        Me.rbGsAngle = New System.Windows.Forms.RadioButton
        Me.tab_dme = New System.Windows.Forms.TabPage
        Me.btn_dme_move_delay_entry_up = New System.Windows.Forms.Button
        Me.btn_dme_move_delay_entry_down = New System.Windows.Forms.Button
        Me.btn_dme_remove_selected_delay_entry = New System.Windows.Forms.Button
        Me.lbx_dme_pulse_pair_delays = New System.Windows.Forms.ListBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.btn_dme_pulse_fall_time_units = New System.Windows.Forms.Button
        Me.Label64 = New System.Windows.Forms.Label
        Me.input_pulse_fall_time = New apcontrol.apc_small
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.btn_dme_add_delay_entry = New System.Windows.Forms.Button
        Me.btn_dme_delay_between_pulse_pairs_units = New System.Windows.Forms.Button
        Me.Label66 = New System.Windows.Forms.Label
        Me.input_delay_between_pulse_pairs = New apcontrol.apc_small
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.btn_dme_pulse_pair_spacing_units = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.input_pulse_pair_spacing = New apcontrol.apc_small
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.btn_dme_pulse_rise_time_units = New System.Windows.Forms.Button
        Me.Label63 = New System.Windows.Forms.Label
        Me.input_pulse_rise_time = New apcontrol.apc_small
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.btn_dme_pulse_width_units = New System.Windows.Forms.Button
        Me.Label62 = New System.Windows.Forms.Label
        Me.input_pulse_width = New apcontrol.apc_small
        Me.gb_dme_filter = New System.Windows.Forms.GroupBox
        Me.rb_dme_filter_cos2 = New System.Windows.Forms.RadioButton
        Me.rb_dme_filter_cos = New System.Windows.Forms.RadioButton
        Me.rb_dme_filter_gauss = New System.Windows.Forms.RadioButton
        Me.rb_dme_filter_linear = New System.Windows.Forms.RadioButton
        Me.btn_dme_rf_state = New System.Windows.Forms.Button
        Me.btn_dme_state = New System.Windows.Forms.Button
        Me.tbReference = New System.Windows.Forms.TabPage
        Me.gb_clk_output = New System.Windows.Forms.GroupBox
        Me.rb_clock_out_enable = New System.Windows.Forms.RadioButton
        Me.rb_clock_out_disable = New System.Windows.Forms.RadioButton
        Me.gpRefOutp2 = New System.Windows.Forms.GroupBox
        Me.rbRefOutp1002 = New System.Windows.Forms.RadioButton
        Me.rbRefOutp102 = New System.Windows.Forms.RadioButton
        Me.rbRefOutpDis2 = New System.Windows.Forms.RadioButton
        Me.gpRefSel2 = New System.Windows.Forms.GroupBox
        Me.rbRefSlave2 = New System.Windows.Forms.RadioButton
        Me.rbRefExt2 = New System.Windows.Forms.RadioButton
        Me.rbRefInt2 = New System.Windows.Forms.RadioButton
        Me.panelRef2 = New System.Windows.Forms.Panel
        Me.btnRefLockCheck2 = New System.Windows.Forms.Button
        Me.ext_ref_2_locked_status_text = New System.Windows.Forms.Label
        Me.ext_ref_2_locked_status = New System.Windows.Forms.PictureBox
        Me.extRefLabel2 = New System.Windows.Forms.Label
        Me.apfref2 = New apcontrol.apc_small
        Me.panelRef = New System.Windows.Forms.Panel
        Me.ext_ref_locked_status_text = New System.Windows.Forms.Label
        Me.ext_ref_locked_status = New System.Windows.Forms.PictureBox
        Me.extRefLabel = New System.Windows.Forms.Label
        Me.btnRefLockCheck = New System.Windows.Forms.Button
        Me.apfref1 = New apcontrol.apc_small
        Me.gpRefOutp = New System.Windows.Forms.GroupBox
        Me.rbRefOutp1GHz = New System.Windows.Forms.RadioButton
        Me.rbRefOutp100 = New System.Windows.Forms.RadioButton
        Me.rbRefOutp10 = New System.Windows.Forms.RadioButton
        Me.rbRefOutpDis = New System.Windows.Forms.RadioButton
        Me.gpRefSel = New System.Windows.Forms.GroupBox
        Me.cb_clock_in = New System.Windows.Forms.RadioButton
        Me.rbRefExt = New System.Windows.Forms.RadioButton
        Me.rbRefInt = New System.Windows.Forms.RadioButton
        Me.rbRefSlave = New System.Windows.Forms.RadioButton
        Me.tbTrigger = New System.Windows.Forms.TabPage
        Me.groupbox_trigger_output_polarity = New System.Windows.Forms.GroupBox
        Me.trigger_outp_polarity_inverted = New System.Windows.Forms.RadioButton
        Me.trigger_outp_polarity_normal = New System.Windows.Forms.RadioButton
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.triggerFreqCWCheckbox = New System.Windows.Forms.CheckBox
        Me.groupbox_trigger_output = New System.Windows.Forms.GroupBox
        Me.rbTrigOutVal = New System.Windows.Forms.RadioButton
        Me.rbTrigOutPoin = New System.Windows.Forms.RadioButton
        Me.rbTrigOutGate = New System.Windows.Forms.RadioButton
        Me.rbTrigOutNorm = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.event_counter_groupbox = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.trigger_use_every_label = New System.Windows.Forms.Label
        Me.tbTrigECO = New System.Windows.Forms.TextBox
        Me.rbTrigTypeGate = New System.Windows.Forms.RadioButton
        Me.btnTrigApply = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbTrigDel = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbTrigTypePoin = New System.Windows.Forms.RadioButton
        Me.rbTrigTypeNorm = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnTrig = New System.Windows.Forms.Button
        Me.rbTrigSourBus = New System.Windows.Forms.RadioButton
        Me.rbTrigSourImm = New System.Windows.Forms.RadioButton
        Me.rbTrigSourExt1 = New System.Windows.Forms.RadioButton
        Me.rbTrigSourExt2 = New System.Windows.Forms.RadioButton
        Me.groupbox_trigger_edge = New System.Windows.Forms.GroupBox
        Me.rbTrigSlopNp = New System.Windows.Forms.RadioButton
        Me.rbTrigSlopPn = New System.Windows.Forms.RadioButton
        Me.rbTrigSlopNeg = New System.Windows.Forms.RadioButton
        Me.rbTrigSlopPos = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnInitImm = New System.Windows.Forms.Button
        Me.rbTrigContOn = New System.Windows.Forms.RadioButton
        Me.rbTrigContOff = New System.Windows.Forms.RadioButton
        Me.tbLFO = New System.Windows.Forms.TabPage
        Me.gbLfoSour = New System.Windows.Forms.GroupBox
        Me.btnLfoStat = New System.Windows.Forms.Button
        Me.rbLfoSourLfg = New System.Windows.Forms.RadioButton
        Me.rbLfoSourTrig = New System.Windows.Forms.RadioButton
        Me.rbLfoSourPulm = New System.Windows.Forms.RadioButton
        Me.gbLfoLfg = New System.Windows.Forms.GroupBox
        Me.apLfoAmpl = New apcontrol.apc_small
        Me.apLfoFreq = New apcontrol.apc_small
        Me.rbLfoShapSqu = New System.Windows.Forms.RadioButton
        Me.rbLfoShapTri = New System.Windows.Forms.RadioButton
        Me.rbLfoShapSine = New System.Windows.Forms.RadioButton
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TabPageDebug = New System.Windows.Forms.TabPage
        Me.tCalibrateAndDebug = New System.Windows.Forms.TabControl
        Me.tbXCalibrate = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.btnCalUpload = New System.Windows.Forms.Button
        Me.btnAttCalUpload = New System.Windows.Forms.Button
        Me.btnSynthlutUpload = New System.Windows.Forms.Button
        Me.tbXDebug = New System.Windows.Forms.TabPage
        Me.lblAlcdacVal = New System.Windows.Forms.Label
        Me.lblTaxVal = New System.Windows.Forms.Label
        Me.lblctmp = New System.Windows.Forms.Label
        Me.btnSynthlutDownload = New System.Windows.Forms.Button
        Me.btnCalDownload = New System.Windows.Forms.Button
        Me.cbPollSystErr = New System.Windows.Forms.CheckBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cbEattLineD = New System.Windows.Forms.CheckBox
        Me.cbEattLineC = New System.Windows.Forms.CheckBox
        Me.cbEattLineB = New System.Windows.Forms.CheckBox
        Me.cbEattLineA = New System.Windows.Forms.CheckBox
        Me.cbEattImm = New System.Windows.Forms.CheckBox
        Me.cbEattD = New System.Windows.Forms.CheckBox
        Me.btnEattApply = New System.Windows.Forms.Button
        Me.cbEattC = New System.Windows.Forms.CheckBox
        Me.cbEattB = New System.Windows.Forms.CheckBox
        Me.cbEattA = New System.Windows.Forms.CheckBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.btnPowAlcDebug = New System.Windows.Forms.Button
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.tbPEVersion = New System.Windows.Forms.TextBox
        Me.cb20g = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cbModelFmPm = New System.Windows.Forms.CheckBox
        Me.cbModel6G = New System.Windows.Forms.CheckBox
        Me.cbModelPE = New System.Windows.Forms.CheckBox
        Me.cbModelAuto = New System.Windows.Forms.CheckBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbFileTransferFile = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.tbFileTransferCommand = New System.Windows.Forms.TextBox
        Me.btnSendFile = New System.Windows.Forms.Button
        Me.btnReceiveFile = New System.Windows.Forms.Button
        Me.lblADCVal = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.pbADCVal = New System.Windows.Forms.ProgressBar
        Me.btnFWPackage = New System.Windows.Forms.Button
        Me.btnRcmFwUpload = New System.Windows.Forms.Button
        Me.btnAvrFwUpload = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label129 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.btnDebugSendCmd = New System.Windows.Forms.Button
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.btnPolldis = New System.Windows.Forms.Button
        Me.Label130 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.tbXDebug2 = New System.Windows.Forms.TabPage
        Me.brnResumePolling = New System.Windows.Forms.Button
        Me.gbDIO = New System.Windows.Forms.GroupBox
        Me.tbAnswer = New System.Windows.Forms.TextBox
        Me.btnQuery = New System.Windows.Forms.Button
        Me.btnRead = New System.Windows.Forms.Button
        Me.btnSend = New System.Windows.Forms.Button
        Me.tbCommand = New System.Windows.Forms.TextBox
        Me.lblCommand = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lblBatteryVoltage = New System.Windows.Forms.Label
        Me.pbBattery = New System.Windows.Forms.ProgressBar
        Me.tbSerialNum = New System.Windows.Forms.TabPage
        Me.ch4SerialNum = New System.Windows.Forms.GroupBox
        Me.ch4SerialNum_c = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.ch4SerialNum_b = New System.Windows.Forms.TextBox
        Me.ch4SerialNum_a = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.ch2SerialNum = New System.Windows.Forms.GroupBox
        Me.ch2SerialNum_c = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.ch2SerialNum_b = New System.Windows.Forms.TextBox
        Me.ch2SerialNum_a = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.ch3SerialNum = New System.Windows.Forms.GroupBox
        Me.ch3SerialNum_c = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.ch3SerialNum_b = New System.Windows.Forms.TextBox
        Me.ch3SerialNum_a = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.ch1SerialNum = New System.Windows.Forms.GroupBox
        Me.ch1SerialNum_c = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.ch1SerialNum_b = New System.Windows.Forms.TextBox
        Me.ch1serialNum_a = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.unitSerialNum = New System.Windows.Forms.GroupBox
        Me.unitSerialNum_c = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.unitSerialNum_b = New System.Windows.Forms.TextBox
        Me.unitSerialNum_a = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.btnUpdateSerialNum = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnreset = New System.Windows.Forms.Button
        Me.btnrestart = New System.Windows.Forms.Button
        Me.btnadread = New System.Windows.Forms.Button
        Me.btnddswrite = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.sfdconfig = New System.Windows.Forms.SaveFileDialog
        Me.opfconfig = New System.Windows.Forms.OpenFileDialog
        Me.opftable = New System.Windows.Forms.OpenFileDialog
        Me.opffirmware = New System.Windows.Forms.OpenFileDialog
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.txtserialsend = New System.Windows.Forms.TextBox
        Me.lblserialsend = New System.Windows.Forms.Label
        Me.btnserialsend = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DirectoryEntry1 = New System.DirectoryServices.DirectoryEntry
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider2 = New System.Windows.Forms.HelpProvider
        Me.Label37 = New System.Windows.Forms.Label
        Me.cbModelLFO = New System.Windows.Forms.CheckBox
        Me.cbModelALC = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.tbFWSerialNo = New System.Windows.Forms.TextBox
        Me.btnFWGetFile = New System.Windows.Forms.Button
        Me.tbFWPath = New System.Windows.Forms.TextBox
        Me.btnSerialNo = New System.Windows.Forms.Button
        Me.debugAPSINComm = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.btnAVRCmd = New System.Windows.Forms.Button
        Me.btnDebugSend = New System.Windows.Forms.Button
        Me.tbAVRCmd = New System.Windows.Forms.TextBox
        Me.btnDisablePolling = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbSCPICmd = New System.Windows.Forms.TextBox
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.txtRecv = New System.Windows.Forms.ToolStripStatusLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SupportProvider = New System.Windows.Forms.HelpProvider
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.pbaplogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Standard.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.tbctrl.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.panelStatusRunning.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gblancon.SuspendLayout()
        Me.gbPort.SuspendLayout()
        Me.tbCW.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbfrequency.SuspendLayout()
        Me.gbpower.SuspendLayout()
        Me.tbFCP.SuspendLayout()
        Me.gbFCPBitMode.SuspendLayout()
        Me.gbFCPControlMode.SuspendLayout()
        Me.tbCW2.SuspendLayout()
        Me.gbPhase2.SuspendLayout()
        Me.dpPhase1b.SuspendLayout()
        Me.gbFreq2.SuspendLayout()
        Me.gbFreq1b.SuspendLayout()
        Me.tbsweep.SuspendLayout()
        Me.sweepTabGroup.SuspendLayout()
        Me.tbfsweep.SuspendLayout()
        CType(Me.FrSwOffT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrSwDwTi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrSwPo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAlcSweFreq.SuspendLayout()
        Me.gbrepetitionmode.SuspendLayout()
        CType(Me.FrSwRep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbsweepmode.SuspendLayout()
        Me.tbpsweep.SuspendLayout()
        CType(Me.PwSwOfTi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PwSwDwTi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PwSwPo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAlcSwePow.SuspendLayout()
        Me.gbprepetitionmode.SuspendLayout()
        CType(Me.PwSwRep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbpsweepmode.SuspendLayout()
        Me.tblsweep.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.tbLSweepRep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAlcSweList.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tbSyncSweep.SuspendLayout()
        Me.tbMod.SuspendLayout()
        Me.tabs_front.SuspendLayout()
        Me.tbPulm.SuspendLayout()
        Me.gbPulmOutpBlanking.SuspendLayout()
        Me.gbPulmAlcHold.SuspendLayout()
        Me.PulmTrainPanel.SuspendLayout()
        Me.PulmWidPanel.SuspendLayout()
        Me.PulmPerPanel.SuspendLayout()
        Me.PulseSelectorBox.SuspendLayout()
        Me.gbextpulse.SuspendLayout()
        Me.tbAM.SuspendLayout()
        Me.amPanelSend.SuspendLayout()
        Me.amPanelFreq.SuspendLayout()
        Me.amSourceBox.SuspendLayout()
        Me.amShapeBox.SuspendLayout()
        Me.tbFM.SuspendLayout()
        Me.fmPanelFreq.SuspendLayout()
        Me.fmShapeBox.SuspendLayout()
        Me.fmPanelSens.SuspendLayout()
        Me.fmSourBox.SuspendLayout()
        Me.gbFm.SuspendLayout()
        Me.tbPM.SuspendLayout()
        Me.PmShapeBox.SuspendLayout()
        Me.pmSourceBox.SuspendLayout()
        Me.pmPanelSens.SuspendLayout()
        Me.pmPanelFreq.SuspendLayout()
        Me.tbCHIRP.SuspendLayout()
        Me.chirpDirBOx.SuspendLayout()
        Me.ChirpRepetitionPeriodPanel.SuspendLayout()
        Me.chirPanelCount.SuspendLayout()
        CType(Me.chirpCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.chirPanelFreq.SuspendLayout()
        Me.chirpPanelSpan.SuspendLayout()
        Me.chirpPanelTime.SuspendLayout()
        Me.tbVOR.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.gb_vor_rep_mode.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.tbILS.SuspendLayout()
        Me.gb_ils_rep_mode.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.gpLocalizer.SuspendLayout()
        Me.gpGlidePath.SuspendLayout()
        Me.tab_dme.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.gb_dme_filter.SuspendLayout()
        Me.tbReference.SuspendLayout()
        Me.gb_clk_output.SuspendLayout()
        Me.gpRefOutp2.SuspendLayout()
        Me.gpRefSel2.SuspendLayout()
        Me.panelRef2.SuspendLayout()
        CType(Me.ext_ref_2_locked_status, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelRef.SuspendLayout()
        CType(Me.ext_ref_locked_status, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpRefOutp.SuspendLayout()
        Me.gpRefSel.SuspendLayout()
        Me.tbTrigger.SuspendLayout()
        Me.groupbox_trigger_output_polarity.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.groupbox_trigger_output.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.event_counter_groupbox.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.groupbox_trigger_edge.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tbLFO.SuspendLayout()
        Me.gbLfoSour.SuspendLayout()
        Me.gbLfoLfg.SuspendLayout()
        Me.TabPageDebug.SuspendLayout()
        Me.tCalibrateAndDebug.SuspendLayout()
        Me.tbXCalibrate.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.tbXDebug.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tbXDebug2.SuspendLayout()
        Me.gbDIO.SuspendLayout()
        Me.tbSerialNum.SuspendLayout()
        Me.ch4SerialNum.SuspendLayout()
        Me.ch2SerialNum.SuspendLayout()
        Me.ch3SerialNum.SuspendLayout()
        Me.ch1SerialNum.SuspendLayout()
        Me.unitSerialNum.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtRecv1, Me.status_text})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 474)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1007, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 31
        '
        'txtRecv1
        '
        Me.txtRecv1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtRecv1.Image = CType(resources.GetObject("txtRecv1.Image"), System.Drawing.Image)
        Me.txtRecv1.Name = "txtRecv1"
        Me.txtRecv1.Size = New System.Drawing.Size(16, 17)
        '
        'status_text
        '
        Me.status_text.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.status_text.Name = "status_text"
        Me.status_text.Size = New System.Drawing.Size(93, 17)
        Me.status_text.Text = "DISCONNECTED"
        '
        'conn_text
        '
        Me.conn_text.BackColor = System.Drawing.SystemColors.Control
        Me.conn_text.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.conn_text.Name = "conn_text"
        Me.conn_text.Size = New System.Drawing.Size(89, 20)
        Me.conn_text.Text = "DISCONNECTED"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.DeviceToolStripMenuItem1, Me.InfoToolStripMenuItem2})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(772, 24)
        Me.MenuStrip1.TabIndex = 32
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.ToolStripMenuItem2, Me.ImportConfigToolStripMenuItem, Me.ExportConfigToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem2})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ConnectToolStripMenuItem.Text = "&Connect"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(178, 6)
        '
        'ImportConfigToolStripMenuItem
        '
        Me.ImportConfigToolStripMenuItem.Name = "ImportConfigToolStripMenuItem"
        Me.ImportConfigToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ImportConfigToolStripMenuItem.Text = "Import Config"
        '
        'ExportConfigToolStripMenuItem
        '
        Me.ExportConfigToolStripMenuItem.Name = "ExportConfigToolStripMenuItem"
        Me.ExportConfigToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ExportConfigToolStripMenuItem.Text = "Export Config"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpecifyConnectionPortToolStripMenuItem, Me.ChangeDefaultPortToolStripMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem4.Text = "Connection Settings"
        '
        'SpecifyConnectionPortToolStripMenuItem
        '
        Me.SpecifyConnectionPortToolStripMenuItem.Name = "SpecifyConnectionPortToolStripMenuItem"
        Me.SpecifyConnectionPortToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.SpecifyConnectionPortToolStripMenuItem.Text = "Specify Connection Port"
        '
        'ChangeDefaultPortToolStripMenuItem
        '
        Me.ChangeDefaultPortToolStripMenuItem.Name = "ChangeDefaultPortToolStripMenuItem"
        Me.ChangeDefaultPortToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ChangeDefaultPortToolStripMenuItem.Text = "Change Default Settings"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(178, 6)
        '
        'ExitToolStripMenuItem2
        '
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Size = New System.Drawing.Size(181, 22)
        Me.ExitToolStripMenuItem2.Text = "&Exit"
        '
        'DeviceToolStripMenuItem1
        '
        Me.DeviceToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetSystemToolStripMenuItem, Me.ToolStripMenuItem5, Me.ADReadToolStripMenuItem, Me.DDSWriteToolStripMenuItem, Me.InteractiveIO_ToolStripItem, Me.ToolStripMenuItem6, Me.UpdateFirmwareToolStripMenuItem, Me.RestoreFactorySettingsToolStripMenuItem, Me.tsmiSelftest, Me.NetworkSettingsToolStripMenuItem, Me.InfoToolStripMenuItem3})
        Me.DeviceToolStripMenuItem1.Name = "DeviceToolStripMenuItem1"
        Me.DeviceToolStripMenuItem1.Size = New System.Drawing.Size(54, 20)
        Me.DeviceToolStripMenuItem1.Text = "&Device"
        '
        'ResetSystemToolStripMenuItem
        '
        Me.ResetSystemToolStripMenuItem.Name = "ResetSystemToolStripMenuItem"
        Me.ResetSystemToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ResetSystemToolStripMenuItem.Text = "&Reset System"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(249, 6)
        '
        'ADReadToolStripMenuItem
        '
        Me.ADReadToolStripMenuItem.Name = "ADReadToolStripMenuItem"
        Me.ADReadToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ADReadToolStripMenuItem.Text = "ADRead"
        '
        'DDSWriteToolStripMenuItem
        '
        Me.DDSWriteToolStripMenuItem.Name = "DDSWriteToolStripMenuItem"
        Me.DDSWriteToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.DDSWriteToolStripMenuItem.Text = "DDS write"
        '
        'InteractiveIO_ToolStripItem
        '
        Me.InteractiveIO_ToolStripItem.Name = "InteractiveIO_ToolStripItem"
        Me.InteractiveIO_ToolStripItem.Size = New System.Drawing.Size(252, 22)
        Me.InteractiveIO_ToolStripItem.Text = "Interactive IO                        Ctrl + I"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(249, 6)
        '
        'UpdateFirmwareToolStripMenuItem
        '
        Me.UpdateFirmwareToolStripMenuItem.Name = "UpdateFirmwareToolStripMenuItem"
        Me.UpdateFirmwareToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.UpdateFirmwareToolStripMenuItem.Text = "&Update Firmware"
        '
        'RestoreFactorySettingsToolStripMenuItem
        '
        Me.RestoreFactorySettingsToolStripMenuItem.Name = "RestoreFactorySettingsToolStripMenuItem"
        Me.RestoreFactorySettingsToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.RestoreFactorySettingsToolStripMenuItem.Text = "Restore Factory Settings"
        '
        'tsmiSelftest
        '
        Me.tsmiSelftest.Name = "tsmiSelftest"
        Me.tsmiSelftest.Size = New System.Drawing.Size(252, 22)
        Me.tsmiSelftest.Text = "Diagnostic Self Test"
        '
        'NetworkSettingsToolStripMenuItem
        '
        Me.NetworkSettingsToolStripMenuItem.Name = "NetworkSettingsToolStripMenuItem"
        Me.NetworkSettingsToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.NetworkSettingsToolStripMenuItem.Text = "&Network Configuration"
        '
        'InfoToolStripMenuItem3
        '
        Me.InfoToolStripMenuItem3.Name = "InfoToolStripMenuItem3"
        Me.InfoToolStripMenuItem3.Size = New System.Drawing.Size(252, 22)
        Me.InfoToolStripMenuItem3.Text = "Info"
        '
        'InfoToolStripMenuItem2
        '
        Me.InfoToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolTipHelpToolStripMenuItem, Me.AutoconnectToolStripMenuItem, Me.DisableUpdateCheckingToolStripMenuItem, Me.ToolStripSeparator6, Me.HelpToolStripMenuItem, Me.ContactSupportToolStripMenuItem, Me.ToolStripMenuItem_Language, Me.ToolStripSeparator2, Me.AboutToolStripMenuItem1})
        Me.InfoToolStripMenuItem2.Name = "InfoToolStripMenuItem2"
        Me.InfoToolStripMenuItem2.Size = New System.Drawing.Size(44, 20)
        Me.InfoToolStripMenuItem2.Text = "&Help"
        '
        'ToolTipHelpToolStripMenuItem
        '
        Me.ToolTipHelpToolStripMenuItem.Checked = True
        Me.ToolTipHelpToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolTipHelpToolStripMenuItem.Name = "ToolTipHelpToolStripMenuItem"
        Me.ToolTipHelpToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ToolTipHelpToolStripMenuItem.Text = "Tool Tip Help"
        '
        'AutoconnectToolStripMenuItem
        '
        Me.AutoconnectToolStripMenuItem.Name = "AutoconnectToolStripMenuItem"
        Me.AutoconnectToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.AutoconnectToolStripMenuItem.Text = "&Autoconnect"
        '
        'DisableUpdateCheckingToolStripMenuItem
        '
        Me.DisableUpdateCheckingToolStripMenuItem.CheckOnClick = True
        Me.DisableUpdateCheckingToolStripMenuItem.Name = "DisableUpdateCheckingToolStripMenuItem"
        Me.DisableUpdateCheckingToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.DisableUpdateCheckingToolStripMenuItem.Text = "Disable Update Checking"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(203, 6)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub
End Class
