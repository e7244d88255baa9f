Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElbeNo))
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContactSupportToolStripMenuItem
        '
        Me.ContactSupportToolStripMenuItem.Name = "ContactSupportToolStripMenuItem"
        Me.ContactSupportToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ContactSupportToolStripMenuItem.Text = "Contact Support"
        '
        'ToolStripMenuItem_Language
        '
        Me.ToolStripMenuItem_Language.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox_Language})
        Me.ToolStripMenuItem_Language.Name = "ToolStripMenuItem_Language"
        Me.ToolStripMenuItem_Language.Size = New System.Drawing.Size(206, 22)
        Me.ToolStripMenuItem_Language.Text = "Language"
        '
        'ToolStripComboBox_Language
        '
        Me.ToolStripComboBox_Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox_Language.Items.AddRange(New Object() {"English", "русский"})
        Me.ToolStripComboBox_Language.Name = "ToolStripComboBox_Language"
        Me.ToolStripComboBox_Language.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(203, 6)
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(206, 22)
        Me.AboutToolStripMenuItem1.Text = "&About"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.ToolStripSeparator1, Me.CalibrationToolStripMenuItem, Me.NetworkConfigurationToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ExitToolStripMenuItem.Text = "&Connect"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(193, 6)
        '
        'CalibrationToolStripMenuItem
        '
        Me.CalibrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DdToolStripMenuItem, Me.ReadCalibrationDataToolStripMenuItem})
        Me.CalibrationToolStripMenuItem.Name = "CalibrationToolStripMenuItem"
        Me.CalibrationToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.CalibrationToolStripMenuItem.Text = "Calibration"
        '
        'DdToolStripMenuItem
        '
        Me.DdToolStripMenuItem.Name = "DdToolStripMenuItem"
        Me.DdToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.DdToolStripMenuItem.Text = "&Send Calibration Data"
        '
        'ReadCalibrationDataToolStripMenuItem
        '
        Me.ReadCalibrationDataToolStripMenuItem.Name = "ReadCalibrationDataToolStripMenuItem"
        Me.ReadCalibrationDataToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ReadCalibrationDataToolStripMenuItem.Text = "&Read Calibration Data"
        '
        'NetworkConfigurationToolStripMenuItem
        '
        Me.NetworkConfigurationToolStripMenuItem.Name = "NetworkConfigurationToolStripMenuItem"
        Me.NetworkConfigurationToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.NetworkConfigurationToolStripMenuItem.Text = "&Network Configuration"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(193, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.ExitToolStripMenuItem1.Text = "&Exit"
        '
        'ControllerToolStripMenuItem
        '
        Me.ControllerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem, Me.RestartRabbitToolStripMenuItem, Me.ToolStripSeparator3, Me.PowerONToolStripMenuItem, Me.ToolStripSeparator4, Me.ADReadToolStripMenuItem1, Me.DDSWriteToolStripMenuItem1})
        Me.ControllerToolStripMenuItem.Name = "ControllerToolStripMenuItem"
        Me.ControllerToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ControllerToolStripMenuItem.Text = "&Controller"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ResetToolStripMenuItem.Text = "&Reset System"
        '
        'RestartRabbitToolStripMenuItem
        '
        Me.RestartRabbitToolStripMenuItem.Name = "RestartRabbitToolStripMenuItem"
        Me.RestartRabbitToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.RestartRabbitToolStripMenuItem.Text = "&Restart Controller"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(163, 6)
        '
        'PowerONToolStripMenuItem
        '
        Me.PowerONToolStripMenuItem.Name = "PowerONToolStripMenuItem"
        Me.PowerONToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.PowerONToolStripMenuItem.Text = "RF ON"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(163, 6)
        '
        'ADReadToolStripMenuItem1
        '
        Me.ADReadToolStripMenuItem1.Name = "ADReadToolStripMenuItem1"
        Me.ADReadToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.ADReadToolStripMenuItem1.Text = "ADRead"
        '
        'DDSWriteToolStripMenuItem1
        '
        Me.DDSWriteToolStripMenuItem1.Name = "DDSWriteToolStripMenuItem1"
        Me.DDSWriteToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.DDSWriteToolStripMenuItem1.Text = "DDS write"
        '
        'InfoToolStripMenuItem1
        '
        Me.InfoToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.InfoToolStripMenuItem1.Name = "InfoToolStripMenuItem1"
        Me.InfoToolStripMenuItem1.Size = New System.Drawing.Size(39, 20)
        Me.InfoToolStripMenuItem1.Text = "&Info"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.InfoToolStripMenuItem.Text = "&Info"
        '
        'opf1
        '
        Me.opf1.DefaultExt = "csv"
        Me.opf1.Filter = "CSV files|*.csv|Text files|*.txt|All files|*.*"
        '
        'sfd1
        '
        Me.sfd1.DefaultExt = "csv"
        Me.sfd1.Filter = "CSV files|*.csv|Text files|*.txt|All files|*.*"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(200, 23)
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Enabled = False
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.AutoScroll = True
        Me.ToolStripContainer1.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.pbaplogo)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Standard)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.tabs)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.StatusStrip1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.PictureBox1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(772, 513)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(772, 513)
        Me.ToolStripContainer1.TabIndex = 70
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.MaximumSize = New System.Drawing.Size(0, 25)
        Me.ToolStripContainer1.TopToolStripPanelVisible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstrip_button_output_blanking, Me.toolstrip_button_rf_state, Me.toolstrip_button_rf_off_mode})
        Me.ToolStrip1.Location = New System.Drawing.Point(7, 43)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 5, 1, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(268, 27)
        Me.ToolStrip1.TabIndex = 73
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Visible = False
        '
        'toolstrip_button_output_blanking
        '
        Me.toolstrip_button_output_blanking.CheckOnClick = True
        Me.toolstrip_button_output_blanking.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolstrip_button_output_blanking.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolstrip_button_output_blanking.Image = CType(resources.GetObject("toolstrip_button_output_blanking.Image"), System.Drawing.Image)
        Me.toolstrip_button_output_blanking.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolstrip_button_output_blanking.Name = "toolstrip_button_output_blanking"
        Me.toolstrip_button_output_blanking.Size = New System.Drawing.Size(97, 19)
        Me.toolstrip_button_output_blanking.Text = "Ouput Blanking"
        '
        'toolstrip_button_rf_state
        '
        Me.toolstrip_button_rf_state.CheckOnClick = True
        Me.toolstrip_button_rf_state.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolstrip_button_rf_state.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolstrip_button_rf_state.Image = CType(resources.GetObject("toolstrip_button_rf_state.Image"), System.Drawing.Image)
        Me.toolstrip_button_rf_state.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolstrip_button_rf_state.Name = "toolstrip_button_rf_state"
        Me.toolstrip_button_rf_state.Size = New System.Drawing.Size(44, 19)
        Me.toolstrip_button_rf_state.Text = "RF On"
        '
        'toolstrip_button_rf_off_mode
        '
        Me.toolstrip_button_rf_off_mode.CheckOnClick = True
        Me.toolstrip_button_rf_off_mode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolstrip_button_rf_off_mode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolstrip_button_rf_off_mode.Image = CType(resources.GetObject("toolstrip_button_rf_off_mode.Image"), System.Drawing.Image)
        Me.toolstrip_button_rf_off_mode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolstrip_button_rf_off_mode.Name = "toolstrip_button_rf_off_mode"
        Me.toolstrip_button_rf_off_mode.Size = New System.Drawing.Size(115, 19)
        Me.toolstrip_button_rf_off_mode.Text = "RF Off Mode: FULL"
        '
        'pbaplogo
        '
        Me.pbaplogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbaplogo.ErrorImage = Nothing
        Me.pbaplogo.InitialImage = Nothing
        Me.pbaplogo.Location = New System.Drawing.Point(857, 8)
        Me.pbaplogo.Name = "pbaplogo"
        Me.pbaplogo.Size = New System.Drawing.Size(150, 51)
        Me.pbaplogo.TabIndex = 71
        Me.pbaplogo.TabStop = False
        Me.pbaplogo.Visible = False
        '
        'Standard
        '
        Me.Standard.Dock = System.Windows.Forms.DockStyle.None
        Me.Standard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripChanSelectionLbl, Me.combobox_SelectedChannel, Me.AutoUpdateButton})
        Me.Standard.Location = New System.Drawing.Point(3, 6)
        Me.Standard.Name = "Standard"
        Me.Standard.Size = New System.Drawing.Size(457, 38)
        Me.Standard.TabIndex = 70
        '
        'ToolStripChanSelectionLbl
        '
        Me.ToolStripChanSelectionLbl.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripChanSelectionLbl.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.ToolStripChanSelectionLbl.Name = "ToolStripChanSelectionLbl"
        Me.ToolStripChanSelectionLbl.Size = New System.Drawing.Size(191, 35)
        Me.ToolStripChanSelectionLbl.Text = "Selected Channel: "
        '
        'combobox_SelectedChannel
        '
        Me.combobox_SelectedChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combobox_SelectedChannel.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combobox_SelectedChannel.Name = "combobox_SelectedChannel"
        Me.combobox_SelectedChannel.Size = New System.Drawing.Size(75, 38)
        '
        'AutoUpdateButton
        '
        Me.AutoUpdateButton.BackColor = System.Drawing.Color.Orange
        Me.AutoUpdateButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AutoUpdateButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.AutoUpdateButton.Image = CType(resources.GetObject("AutoUpdateButton.Image"), System.Drawing.Image)
        Me.AutoUpdateButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AutoUpdateButton.Name = "AutoUpdateButton"
        Me.AutoUpdateButton.Size = New System.Drawing.Size(177, 35)
        Me.AutoUpdateButton.Text = "Update available - click here! "
        '
        'tabs
        '
        Me.tabs.Controls.Add(Me.tbctrl)
        Me.tabs.Controls.Add(Me.tbCW)
        Me.tabs.Controls.Add(Me.tbFCP)
        Me.tabs.Controls.Add(Me.tbCW2)
        Me.tabs.Controls.Add(Me.tbsweep)
        Me.tabs.Controls.Add(Me.tbMod)
        Me.tabs.Controls.Add(Me.tbReference)
        Me.tabs.Controls.Add(Me.tbTrigger)
        Me.tabs.Controls.Add(Me.tbLFO)
        Me.tabs.Controls.Add(Me.TabPageDebug)
        Me.tabs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabs.HotTrack = True
        Me.tabs.ItemSize = New System.Drawing.Size(84, 21)
        Me.tabs.Location = New System.Drawing.Point(0, 68)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(1007, 406)
        Me.tabs.TabIndex = 2
        '
        'tbctrl
        '
        Me.tbctrl.BackColor = System.Drawing.Color.Transparent
        Me.tbctrl.Controls.Add(Me.Panel5)
        Me.tbctrl.Controls.Add(Me.panelStatusRunning)
        Me.tbctrl.Controls.Add(Me.Panel4)
        Me.tbctrl.Controls.Add(Me.Panel1)
        Me.tbctrl.Controls.Add(Me.gblancon)
        Me.tbctrl.Location = New System.Drawing.Point(4, 25)
        Me.tbctrl.Name = "tbctrl"
        Me.tbctrl.Size = New System.Drawing.Size(999, 377)
        Me.tbctrl.TabIndex = 3
        Me.tbctrl.Text = "CONTROL"
        Me.tbctrl.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Controls.Add(Me.btnDeviceCustomName)
        Me.Panel5.Location = New System.Drawing.Point(544, 310)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(150, 53)
        Me.Panel5.TabIndex = 14
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(3, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(81, 15)
        Me.Label44.TabIndex = 11
        Me.Label44.Text = "Device Name"
        '
        'btnDeviceCustomName
        '
        Me.btnDeviceCustomName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDeviceCustomName.Location = New System.Drawing.Point(6, 18)
        Me.btnDeviceCustomName.Name = "btnDeviceCustomName"
        Me.btnDeviceCustomName.Size = New System.Drawing.Size(137, 30)
        Me.btnDeviceCustomName.TabIndex = 10
        Me.btnDeviceCustomName.Text = "Custom Device Name"
        Me.ToolTip1.SetToolTip(Me.btnDeviceCustomName, "Edit the device's memory.")
        Me.btnDeviceCustomName.UseVisualStyleBackColor = True
        '
        'panelStatusRunning
        '
        Me.panelStatusRunning.BackColor = System.Drawing.Color.OrangeRed
        Me.panelStatusRunning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelStatusRunning.Controls.Add(Me.lblDeviceControl)
        Me.panelStatusRunning.Controls.Add(Me.lblStatusControl)
        Me.panelStatusRunning.Location = New System.Drawing.Point(556, 311)
        Me.panelStatusRunning.Name = "panelStatusRunning"
        Me.panelStatusRunning.Size = New System.Drawing.Size(101, 52)
        Me.panelStatusRunning.TabIndex = 14
        '
        'lblDeviceControl
        '
        Me.lblDeviceControl.AutoSize = True
        Me.lblDeviceControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceControl.Location = New System.Drawing.Point(7, 8)
        Me.lblDeviceControl.Name = "lblDeviceControl"
        Me.lblDeviceControl.Size = New System.Drawing.Size(86, 15)
        Me.lblDeviceControl.TabIndex = 1
        Me.lblDeviceControl.Text = "Device Control"
        '
        'lblStatusControl
        '
        Me.lblStatusControl.AutoSize = True
        Me.lblStatusControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusControl.Location = New System.Drawing.Point(7, 23)
        Me.lblStatusControl.Name = "lblStatusControl"
        Me.lblStatusControl.Size = New System.Drawing.Size(69, 15)
        Me.lblStatusControl.TabIndex = 0
        Me.lblStatusControl.Text = "not running"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.labelMemory)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Location = New System.Drawing.Point(350, 310)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(150, 53)
        Me.Panel4.TabIndex = 13
        '
        'labelMemory
        '
        Me.labelMemory.AutoSize = True
        Me.labelMemory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMemory.Location = New System.Drawing.Point(3, 0)
        Me.labelMemory.Name = "labelMemory"
        Me.labelMemory.Size = New System.Drawing.Size(94, 15)
        Me.labelMemory.TabIndex = 11
        Me.labelMemory.Text = "Memory Control"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button3.Location = New System.Drawing.Point(6, 18)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(134, 30)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Device Settings Memory"
        Me.ToolTip1.SetToolTip(Me.Button3, "Edit the device's memory.")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.labelConnections)
        Me.Panel1.Controls.Add(Me.btnnetconf)
        Me.Panel1.Controls.Add(Me.GPIBConf)
        Me.Panel1.Location = New System.Drawing.Point(14, 310)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(290, 53)
        Me.Panel1.TabIndex = 12
        '
        'labelConnections
        '
        Me.labelConnections.AutoSize = True
        Me.labelConnections.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelConnections.Location = New System.Drawing.Point(4, 0)
        Me.labelConnections.Name = "labelConnections"
        Me.labelConnections.Size = New System.Drawing.Size(93, 15)
        Me.labelConnections.TabIndex = 12
        Me.labelConnections.Text = "Remote Control"
        '
        'btnnetconf
        '
        Me.btnnetconf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnetconf.Location = New System.Drawing.Point(3, 18)
        Me.btnnetconf.Name = "btnnetconf"
        Me.btnnetconf.Size = New System.Drawing.Size(126, 30)
        Me.btnnetconf.TabIndex = 4
        Me.btnnetconf.Text = "&Network Configuration"
        Me.ToolTip1.SetToolTip(Me.btnnetconf, "Changes the Network settings of the connected device.")
        Me.btnnetconf.UseVisualStyleBackColor = True
        '
        'GPIBConf
        '
        Me.GPIBConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GPIBConf.Location = New System.Drawing.Point(147, 18)
        Me.GPIBConf.Name = "GPIBConf"
        Me.GPIBConf.Size = New System.Drawing.Size(126, 30)
        Me.GPIBConf.TabIndex = 11
        Me.GPIBConf.Text = "GPIB"
        Me.GPIBConf.UseVisualStyleBackColor = True
        '
        'gblancon
        '
        Me.gblancon.Controls.Add(Me.btnConnectTo)
        Me.gblancon.Controls.Add(Me.lblIgnoreDeviceConfig)
        Me.gblancon.Controls.Add(Me.gbPort)
        Me.gblancon.Controls.Add(Me.scanGPIBbox)
        Me.gblancon.Controls.Add(Me.tbIPAddr)
        Me.gblancon.Controls.Add(Me.cbIgnoreDeviceConfig)
        Me.gblancon.Controls.Add(Me.btnConnect)
        Me.gblancon.Controls.Add(Me.lv1)
        Me.gblancon.Controls.Add(Me.btnfind)
        Me.gblancon.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gblancon.Location = New System.Drawing.Point(8, 3)
        Me.gblancon.Name = "gblancon"
        Me.gblancon.Size = New System.Drawing.Size(724, 301)
        Me.gblancon.TabIndex = 1
        Me.gblancon.TabStop = False
        Me.gblancon.Text = "Detected Devices"
        '
        'btnConnectTo
        '
        Me.btnConnectTo.BackColor = System.Drawing.Color.Transparent
        Me.btnConnectTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnectTo.Location = New System.Drawing.Point(578, 138)
        Me.btnConnectTo.Name = "btnConnectTo"
        Me.btnConnectTo.Size = New System.Drawing.Size(97, 31)
        Me.btnConnectTo.TabIndex = 4
        Me.btnConnectTo.Text = "Connect &to..."
        Me.ToolTip1.SetToolTip(Me.btnConnectTo, "Connects to the device at the IP address entered below.")
        Me.btnConnectTo.UseVisualStyleBackColor = False
        '
        'lblIgnoreDeviceConfig
        '
        Me.lblIgnoreDeviceConfig.AutoSize = True
        Me.lblIgnoreDeviceConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblIgnoreDeviceConfig.Location = New System.Drawing.Point(580, 215)
        Me.lblIgnoreDeviceConfig.Name = "lblIgnoreDeviceConfig"
        Me.lblIgnoreDeviceConfig.Size = New System.Drawing.Size(48, 13)
        Me.lblIgnoreDeviceConfig.TabIndex = 125
        Me.lblIgnoreDeviceConfig.Text = "DEBUG:"
        '
        'gbPort
        '
        Me.gbPort.Controls.Add(Me.tbPort)
        Me.gbPort.Controls.Add(Me.lblPort)
        Me.gbPort.Location = New System.Drawing.Point(578, 160)
        Me.gbPort.Name = "gbPort"
        Me.gbPort.Size = New System.Drawing.Size(97, 55)
        Me.gbPort.TabIndex = 131
        Me.gbPort.TabStop = False
        Me.gbPort.Visible = False
        '
        'tbPort
        '
        Me.tbPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbPort.Location = New System.Drawing.Point(15, 31)
        Me.tbPort.Name = "tbPort"
        Me.tbPort.Size = New System.Drawing.Size(68, 20)
        Me.tbPort.TabIndex = 127
        Me.ToolTip1.SetToolTip(Me.tbPort, "Provide a port number to override the system default for a specific connection")
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.Location = New System.Drawing.Point(12, 17)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(75, 13)
        Me.lblPort.TabIndex = 129
        Me.lblPort.Text = "Custom Port"
        '
        'scanGPIBbox
        '
        Me.scanGPIBbox.AutoSize = True
        Me.scanGPIBbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.scanGPIBbox.Location = New System.Drawing.Point(583, 67)
        Me.scanGPIBbox.Name = "scanGPIBbox"
        Me.scanGPIBbox.Size = New System.Drawing.Size(92, 17)
        Me.scanGPIBbox.TabIndex = 126
        Me.scanGPIBbox.Text = "Include  GPIB"
        Me.scanGPIBbox.UseVisualStyleBackColor = True
        '
        'tbIPAddr
        '
        Me.tbIPAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbIPAddr.Location = New System.Drawing.Point(578, 117)
        Me.tbIPAddr.Name = "tbIPAddr"
        Me.tbIPAddr.Size = New System.Drawing.Size(97, 20)
        Me.tbIPAddr.TabIndex = 5
        '
        'cbIgnoreDeviceConfig
        '
        Me.cbIgnoreDeviceConfig.AutoSize = True
        Me.cbIgnoreDeviceConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbIgnoreDeviceConfig.Location = New System.Drawing.Point(583, 231)
        Me.cbIgnoreDeviceConfig.Name = "cbIgnoreDeviceConfig"
        Me.cbIgnoreDeviceConfig.Size = New System.Drawing.Size(101, 17)
        Me.cbIgnoreDeviceConfig.TabIndex = 106
        Me.cbIgnoreDeviceConfig.Text = "Ignore dev conf"
        Me.cbIgnoreDeviceConfig.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.BackColor = System.Drawing.Color.Transparent
        Me.btnConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Location = New System.Drawing.Point(578, 85)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(97, 31)
        Me.btnConnect.TabIndex = 3
        Me.btnConnect.Text = "C&onnect"
        Me.ToolTip1.SetToolTip(Me.btnConnect, "Connects to the selected device.")
        Me.btnConnect.UseVisualStyleBackColor = False
        '
        'lv1
        '
        Me.lv1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader5, Me.ColumnHeader3})
        Me.lv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv1.FullRowSelect = True
        Me.lv1.GridLines = True
        Me.lv1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv1.HideSelection = False
        Me.lv1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lv1.Location = New System.Drawing.Point(6, 30)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.ShowGroups = False
        Me.lv1.Size = New System.Drawing.Size(560, 259)
        Me.lv1.TabIndex = 1
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 25
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Device Name"
        Me.ColumnHeader2.Width = 180
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Serial Number       "
        Me.ColumnHeader5.Width = 180
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "IP / VISA ID    "
        Me.ColumnHeader3.Width = 220
        '
        'btnfind
        '
        Me.btnfind.BackColor = System.Drawing.Color.Transparent
        Me.btnfind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnfind.Location = New System.Drawing.Point(578, 30)
        Me.btnfind.Name = "btnfind"
        Me.btnfind.Size = New System.Drawing.Size(97, 31)
        Me.btnfind.TabIndex = 2
        Me.btnfind.Text = "&Scan Instruments"
        Me.ToolTip1.SetToolTip(Me.btnfind, "Finds all devices in your Network.")
        Me.btnfind.UseVisualStyleBackColor = False
        '
        'tbCW
        '
        Me.tbCW.BackColor = System.Drawing.Color.Transparent
        Me.tbCW.Controls.Add(Me.CWTriggerApplyFreqBtn)
        Me.tbCW.Controls.Add(Me.btnModAll)
        Me.tbCW.Controls.Add(Me.GroupBox2)
        Me.tbCW.Controls.Add(Me.btnrfonoff)
        Me.tbCW.Controls.Add(Me.gbfrequency)
        Me.tbCW.Controls.Add(Me.gbpower)
        Me.tbCW.Location = New System.Drawing.Point(4, 25)
        Me.tbCW.Name = "tbCW"
        Me.tbCW.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCW.Size = New System.Drawing.Size(999, 377)
        Me.tbCW.TabIndex = 0
        Me.tbCW.Text = "CW"
        Me.tbCW.UseVisualStyleBackColor = True
        '
        'CWTriggerApplyFreqBtn
        '
        Me.CWTriggerApplyFreqBtn.Location = New System.Drawing.Point(500, 180)
        Me.CWTriggerApplyFreqBtn.Name = "CWTriggerApplyFreqBtn"
        Me.CWTriggerApplyFreqBtn.Size = New System.Drawing.Size(134, 37)
        Me.CWTriggerApplyFreqBtn.TabIndex = 19
        Me.CWTriggerApplyFreqBtn.Text = "Apply Frequency"
        Me.CWTriggerApplyFreqBtn.UseVisualStyleBackColor = True
        Me.CWTriggerApplyFreqBtn.Visible = False
        '
        'btnModAll
        '
        Me.btnModAll.BackColor = System.Drawing.Color.LawnGreen
        Me.btnModAll.Location = New System.Drawing.Point(500, 223)
        Me.btnModAll.Name = "btnModAll"
        Me.btnModAll.Size = New System.Drawing.Size(134, 35)
        Me.btnModAll.TabIndex = 18
        Me.btnModAll.Text = "MOD ON"
        Me.btnModAll.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Apphase1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(295, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(185, 157)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Phase"
        '
        'Apphase1
        '
        Me.Apphase1.AllowOverrun = True
        Me.Apphase1.AutoSize = True
        Me.Apphase1.DigitsFrac = 1
        Me.Apphase1.DigitsInt = 3
        Me.Apphase1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Apphase1.Location = New System.Drawing.Point(6, 51)
        Me.Apphase1.MaxVal = 360.0R
        Me.Apphase1.MinStep = 0.0R
        Me.Apphase1.MinVal = 0.0R
        Me.Apphase1.Name = "Apphase1"
        Me.Apphase1.ShowUnit = True
        Me.Apphase1.Size = New System.Drawing.Size(167, 82)
        Me.Apphase1.TabIndex = 0
        Me.Apphase1.UnitLabel = "DEG"
        '
        'btnrfonoff
        '
        Me.btnrfonoff.BackColor = System.Drawing.Color.LawnGreen
        Me.btnrfonoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrfonoff.Location = New System.Drawing.Point(500, 267)
        Me.btnrfonoff.Name = "btnrfonoff"
        Me.btnrfonoff.Size = New System.Drawing.Size(134, 62)
        Me.btnrfonoff.TabIndex = 3
        Me.btnrfonoff.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnrfonoff, "Turns RF ON/OFF.")
        Me.btnrfonoff.UseVisualStyleBackColor = False
        '
        'gbfrequency
        '
        Me.gbfrequency.Controls.Add(Me.Apfreq1)
        Me.gbfrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbfrequency.Location = New System.Drawing.Point(3, 0)
        Me.gbfrequency.Name = "gbfrequency"
        Me.gbfrequency.Size = New System.Drawing.Size(631, 169)
        Me.gbfrequency.TabIndex = 1
        Me.gbfrequency.TabStop = False
        Me.gbfrequency.Text = "Frequency"
        '
        'Apfreq1
        '
        Me.Apfreq1.DigitsFrac = 3
        Me.Apfreq1.DigitsInt = 11
        Me.Apfreq1.HoldDelay = 5
        Me.Apfreq1.Location = New System.Drawing.Point(6, 27)
        Me.Apfreq1.maxfreq = 20000000000.0R
        Me.Apfreq1.minfreq = 9000.0R
        Me.Apfreq1.MinStep = 0.0R
        Me.Apfreq1.Name = "Apfreq1"
        Me.Apfreq1.Size = New System.Drawing.Size(614, 142)
        Me.Apfreq1.TabIndex = 0
        '
        'gbpower
        '
        Me.gbpower.Controls.Add(Me.cbLoNoise)
        Me.gbpower.Controls.Add(Me.Appwr1)
        Me.gbpower.Controls.Add(Me.lblQuesPow)
        Me.gbpower.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbpower.Location = New System.Drawing.Point(6, 172)
        Me.gbpower.Name = "gbpower"
        Me.gbpower.Size = New System.Drawing.Size(273, 157)
        Me.gbpower.TabIndex = 2
        Me.gbpower.TabStop = False
        Me.gbpower.Text = "Power"
        '
        'cbLoNoise
        '
        Me.cbLoNoise.AutoSize = True
        Me.cbLoNoise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLoNoise.Location = New System.Drawing.Point(15, 39)
        Me.cbLoNoise.Name = "cbLoNoise"
        Me.cbLoNoise.Size = New System.Drawing.Size(95, 17)
        Me.cbLoNoise.TabIndex = 4
        Me.cbLoNoise.Text = "Low AM Noise"
        Me.cbLoNoise.UseVisualStyleBackColor = True
        '
        'Appwr1
        '
        Me.Appwr1.AutoSize = True
        Me.Appwr1.DigitsFrac = 2
        Me.Appwr1.DigitsInt = 3
        Me.Appwr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Appwr1.Location = New System.Drawing.Point(15, 62)
        Me.Appwr1.MaxVal = 360.0R
        Me.Appwr1.MinStep = 0.0R
        Me.Appwr1.MinVal = 0.0R
        Me.Appwr1.Name = "Appwr1"
        Me.Appwr1.ShowUnit = True
        Me.Appwr1.Size = New System.Drawing.Size(221, 82)
        Me.Appwr1.TabIndex = 1
        Me.Appwr1.UnitLabel = "dBm"
        Me.Appwr1.UseSign = True
        '
        'lblQuesPow
        '
        Me.lblQuesPow.AutoSize = True
        Me.lblQuesPow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuesPow.Location = New System.Drawing.Point(103, 18)
        Me.lblQuesPow.Name = "lblQuesPow"
        Me.lblQuesPow.Size = New System.Drawing.Size(96, 16)
        Me.lblQuesPow.TabIndex = 3
        Me.lblQuesPow.Text = "UNLEVELED"
        '
        'tbFCP
        '
        Me.tbFCP.Controls.Add(Me.gbFCPBitMode)
        Me.tbFCP.Controls.Add(Me.gbFCPControlMode)
        Me.tbFCP.Controls.Add(Me.btnFCPEnable)
        Me.tbFCP.Location = New System.Drawing.Point(4, 25)
        Me.tbFCP.Name = "tbFCP"
        Me.tbFCP.Size = New System.Drawing.Size(999, 377)
        Me.tbFCP.TabIndex = 11
        Me.tbFCP.Text = "FCP"
        Me.tbFCP.UseVisualStyleBackColor = True
        '
        'gbFCPBitMode
        '
        Me.gbFCPBitMode.Controls.Add(Me.rb8BitMode)
        Me.gbFCPBitMode.Controls.Add(Me.rb16BitMode)
        Me.gbFCPBitMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbFCPBitMode.Location = New System.Drawing.Point(305, 30)
        Me.gbFCPBitMode.Name = "gbFCPBitMode"
        Me.gbFCPBitMode.Size = New System.Drawing.Size(287, 42)
        Me.gbFCPBitMode.TabIndex = 136
        Me.gbFCPBitMode.TabStop = False
        Me.gbFCPBitMode.Text = "FCP Configuration"
        '
        'rb8BitMode
        '
        Me.rb8BitMode.AutoSize = True
        Me.rb8BitMode.Checked = True
        Me.rb8BitMode.Location = New System.Drawing.Point(6, 17)
        Me.rb8BitMode.Name = "rb8BitMode"
        Me.rb8BitMode.Size = New System.Drawing.Size(75, 17)
        Me.rb8BitMode.TabIndex = 9
        Me.rb8BitMode.TabStop = True
        Me.rb8BitMode.Text = "8-bit Mode"
        Me.rb8BitMode.UseVisualStyleBackColor = True
        '
        'rb16BitMode
        '
        Me.rb16BitMode.AutoSize = True
        Me.rb16BitMode.Location = New System.Drawing.Point(140, 17)
        Me.rb16BitMode.Name = "rb16BitMode"
        Me.rb16BitMode.Size = New System.Drawing.Size(81, 17)
        Me.rb16BitMode.TabIndex = 12
        Me.rb16BitMode.TabStop = True
        Me.rb16BitMode.Text = "16-bit Mode"
        Me.rb16BitMode.UseVisualStyleBackColor = True
        '
        'gbFCPControlMode
        '
        Me.gbFCPControlMode.Controls.Add(Me.cbFCPSetAmp)
        Me.gbFCPControlMode.Controls.Add(Me.Panel6)
        Me.gbFCPControlMode.Controls.Add(Me.rbFreqMode)
        Me.gbFCPControlMode.Controls.Add(Me.rbListMode)
        Me.gbFCPControlMode.Controls.Add(Me.cbFCPSetFreq)
        Me.gbFCPControlMode.Controls.Add(Me.btnFCPModifyList)
        Me.gbFCPControlMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbFCPControlMode.Location = New System.Drawing.Point(23, 30)
        Me.gbFCPControlMode.Name = "gbFCPControlMode"
        Me.gbFCPControlMode.Size = New System.Drawing.Size(259, 202)
        Me.gbFCPControlMode.TabIndex = 135
        Me.gbFCPControlMode.TabStop = False
        Me.gbFCPControlMode.Text = "Control Mode"
        '
        'cbFCPSetAmp
        '
        Me.cbFCPSetAmp.AutoSize = True
        Me.cbFCPSetAmp.Location = New System.Drawing.Point(34, 173)
        Me.cbFCPSetAmp.Name = "cbFCPSetAmp"
        Me.cbFCPSetAmp.Size = New System.Drawing.Size(72, 17)
        Me.cbFCPSetAmp.TabIndex = 134
        Me.cbFCPSetAmp.Text = "Amplitude"
        Me.cbFCPSetAmp.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Location = New System.Drawing.Point(2, 105)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(255, 10)
        Me.Panel6.TabIndex = 0
        '
        'rbFreqMode
        '
        Me.rbFreqMode.AutoSize = True
        Me.rbFreqMode.Checked = True
        Me.rbFreqMode.Location = New System.Drawing.Point(16, 121)
        Me.rbFreqMode.Name = "rbFreqMode"
        Me.rbFreqMode.Size = New System.Drawing.Size(151, 17)
        Me.rbFreqMode.TabIndex = 9
        Me.rbFreqMode.TabStop = True
        Me.rbFreqMode.Text = "Set Frequency / Amplitude"
        Me.rbFreqMode.UseVisualStyleBackColor = True
        '
        'rbListMode
        '
        Me.rbListMode.AutoSize = True
        Me.rbListMode.Location = New System.Drawing.Point(16, 31)
        Me.rbListMode.Name = "rbListMode"
        Me.rbListMode.Size = New System.Drawing.Size(162, 17)
        Me.rbListMode.TabIndex = 12
        Me.rbListMode.TabStop = True
        Me.rbListMode.Text = "Select Predefined Frequency"
        Me.rbListMode.UseVisualStyleBackColor = True
        '
        'cbFCPSetFreq
        '
        Me.cbFCPSetFreq.AutoSize = True
        Me.cbFCPSetFreq.Location = New System.Drawing.Point(34, 147)
        Me.cbFCPSetFreq.Name = "cbFCPSetFreq"
        Me.cbFCPSetFreq.Size = New System.Drawing.Size(76, 17)
        Me.cbFCPSetFreq.TabIndex = 133
        Me.cbFCPSetFreq.Text = "Frequency"
        Me.cbFCPSetFreq.UseVisualStyleBackColor = True
        '
        'btnFCPModifyList
        '
        Me.btnFCPModifyList.Enabled = False
        Me.btnFCPModifyList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnFCPModifyList.Location = New System.Drawing.Point(34, 57)
        Me.btnFCPModifyList.Name = "btnFCPModifyList"
        Me.btnFCPModifyList.Size = New System.Drawing.Size(128, 34)
        Me.btnFCPModifyList.TabIndex = 132
        Me.btnFCPModifyList.Text = "Define Frequency List"
        Me.ToolTip1.SetToolTip(Me.btnFCPModifyList, "Edit a list.")
        Me.btnFCPModifyList.UseVisualStyleBackColor = True
        '
        'btnFCPEnable
        '
        Me.btnFCPEnable.BackColor = System.Drawing.Color.OrangeRed
        Me.btnFCPEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFCPEnable.Location = New System.Drawing.Point(25, 251)
        Me.btnFCPEnable.Name = "btnFCPEnable"
        Me.btnFCPEnable.Size = New System.Drawing.Size(128, 65)
        Me.btnFCPEnable.TabIndex = 118
        Me.btnFCPEnable.Text = "FCP Disabled"
        Me.ToolTip1.SetToolTip(Me.btnFCPEnable, "Start FCP List Playback")
        Me.btnFCPEnable.UseVisualStyleBackColor = False
        '
        'tbCW2
        '
        Me.tbCW2.Controls.Add(Me.cbFreqLock)
        Me.tbCW2.Controls.Add(Me.cbPhaseLock)
        Me.tbCW2.Controls.Add(Me.btnModAllb)
        Me.tbCW2.Controls.Add(Me.btnrfonoffb)
        Me.tbCW2.Controls.Add(Me.btnPhaseSync)
        Me.tbCW2.Controls.Add(Me.btnFreqSync)
        Me.tbCW2.Controls.Add(Me.gbPhase2)
        Me.tbCW2.Controls.Add(Me.dpPhase1b)
        Me.tbCW2.Controls.Add(Me.gbFreq2)
        Me.tbCW2.Controls.Add(Me.gbFreq1b)
        Me.tbCW2.Location = New System.Drawing.Point(4, 25)
        Me.tbCW2.Name = "tbCW2"
        Me.tbCW2.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCW2.Size = New System.Drawing.Size(999, 377)
        Me.tbCW2.TabIndex = 10
        Me.tbCW2.Text = "CW DUAL"
        Me.tbCW2.UseVisualStyleBackColor = True
        '
        'cbFreqLock
        '
        Me.cbFreqLock.AutoSize = True
        Me.cbFreqLock.Location = New System.Drawing.Point(484, 83)
        Me.cbFreqLock.Name = "cbFreqLock"
        Me.cbFreqLock.Size = New System.Drawing.Size(136, 20)
        Me.cbFreqLock.TabIndex = 28
        Me.cbFreqLock.Text = "Lock Frequency"
        Me.cbFreqLock.UseVisualStyleBackColor = True
        '
        'cbPhaseLock
        '
        Me.cbPhaseLock.AutoSize = True
        Me.cbPhaseLock.Location = New System.Drawing.Point(208, 245)
        Me.cbPhaseLock.Name = "cbPhaseLock"
        Me.cbPhaseLock.Size = New System.Drawing.Size(70, 36)
        Me.cbPhaseLock.TabIndex = 27
        Me.cbPhaseLock.Text = "Lock" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Phase"
        Me.cbPhaseLock.UseVisualStyleBackColor = True
        '
        'btnModAllb
        '
        Me.btnModAllb.BackColor = System.Drawing.Color.LawnGreen
        Me.btnModAllb.Location = New System.Drawing.Point(503, 220)
        Me.btnModAllb.Name = "btnModAllb"
        Me.btnModAllb.Size = New System.Drawing.Size(134, 35)
        Me.btnModAllb.TabIndex = 26
        Me.btnModAllb.Text = "MOD ON"
        Me.btnModAllb.UseVisualStyleBackColor = False
        '
        'btnrfonoffb
        '
        Me.btnrfonoffb.BackColor = System.Drawing.Color.LawnGreen
        Me.btnrfonoffb.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrfonoffb.Location = New System.Drawing.Point(503, 268)
        Me.btnrfonoffb.Name = "btnrfonoffb"
        Me.btnrfonoffb.Size = New System.Drawing.Size(134, 62)
        Me.btnrfonoffb.TabIndex = 25
        Me.btnrfonoffb.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnrfonoffb, "Turns RF ON/OFF.")
        Me.btnrfonoffb.UseVisualStyleBackColor = False
        '
        'btnPhaseSync
        '
        Me.btnPhaseSync.Location = New System.Drawing.Point(211, 287)
        Me.btnPhaseSync.Name = "btnPhaseSync"
        Me.btnPhaseSync.Size = New System.Drawing.Size(58, 31)
        Me.btnPhaseSync.TabIndex = 24
        Me.btnPhaseSync.Text = "SYNC"
        Me.btnPhaseSync.UseVisualStyleBackColor = True
        '
        'btnFreqSync
        '
        Me.btnFreqSync.Location = New System.Drawing.Point(484, 117)
        Me.btnFreqSync.Name = "btnFreqSync"
        Me.btnFreqSync.Size = New System.Drawing.Size(58, 31)
        Me.btnFreqSync.TabIndex = 22
        Me.btnFreqSync.Text = "SYNC"
        Me.btnFreqSync.UseVisualStyleBackColor = True
        '
        'gbPhase2
        '
        Me.gbPhase2.Controls.Add(Me.Apphase2)
        Me.gbPhase2.Location = New System.Drawing.Point(292, 229)
        Me.gbPhase2.Name = "gbPhase2"
        Me.gbPhase2.Size = New System.Drawing.Size(172, 111)
        Me.gbPhase2.TabIndex = 7
        Me.gbPhase2.TabStop = False
        Me.gbPhase2.Text = "Phase 2"
        '
        'Apphase2
        '
        Me.Apphase2.AllowOverrun = True
        Me.Apphase2.AutoSize = True
        Me.Apphase2.DigitsFrac = 1
        Me.Apphase2.DigitsInt = 3
        Me.Apphase2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Apphase2.Location = New System.Drawing.Point(6, 21)
        Me.Apphase2.MaxVal = 360.0R
        Me.Apphase2.MinStep = 0.0R
        Me.Apphase2.MinVal = 0.0R
        Me.Apphase2.Name = "Apphase2"
        Me.Apphase2.ShowUnit = True
        Me.Apphase2.Size = New System.Drawing.Size(167, 82)
        Me.Apphase2.TabIndex = 5
        Me.Apphase2.UnitLabel = "DEG"
        '
        'dpPhase1b
        '
        Me.dpPhase1b.Controls.Add(Me.Apphase1b)
        Me.dpPhase1b.Location = New System.Drawing.Point(8, 229)
        Me.dpPhase1b.Name = "dpPhase1b"
        Me.dpPhase1b.Size = New System.Drawing.Size(173, 111)
        Me.dpPhase1b.TabIndex = 6
        Me.dpPhase1b.TabStop = False
        Me.dpPhase1b.Text = "Phase 1"
        '
        'Apphase1b
        '
        Me.Apphase1b.AllowOverrun = True
        Me.Apphase1b.AutoSize = True
        Me.Apphase1b.DigitsFrac = 1
        Me.Apphase1b.DigitsInt = 3
        Me.Apphase1b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Apphase1b.Location = New System.Drawing.Point(6, 21)
        Me.Apphase1b.MaxVal = 360.0R
        Me.Apphase1b.MinStep = 0.0R
        Me.Apphase1b.MinVal = 0.0R
        Me.Apphase1b.Name = "Apphase1b"
        Me.Apphase1b.ShowUnit = True
        Me.Apphase1b.Size = New System.Drawing.Size(167, 82)
        Me.Apphase1b.TabIndex = 5
        Me.Apphase1b.UnitLabel = "DEG"
        '
        'gbFreq2
        '
        Me.gbFreq2.Controls.Add(Me.apfreq2)
        Me.gbFreq2.Location = New System.Drawing.Point(0, 117)
        Me.gbFreq2.Name = "gbFreq2"
        Me.gbFreq2.Size = New System.Drawing.Size(464, 111)
        Me.gbFreq2.TabIndex = 4
        Me.gbFreq2.TabStop = False
        Me.gbFreq2.Text = "Frequency 2"
        '
        'apfreq2
        '
        Me.apfreq2.AutoSize = True
        Me.apfreq2.DigitGroup = True
        Me.apfreq2.DigitsFrac = 3
        Me.apfreq2.DigitsInt = 11
        Me.apfreq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.apfreq2.Location = New System.Drawing.Point(6, 21)
        Me.apfreq2.MaxVal = 360.0R
        Me.apfreq2.MinStep = 0.0R
        Me.apfreq2.MinVal = 0.0R
        Me.apfreq2.Name = "apfreq2"
        Me.apfreq2.ShowUnit = True
        Me.apfreq2.Size = New System.Drawing.Size(448, 82)
        Me.apfreq2.TabIndex = 2
        Me.apfreq2.UnitLabel = "Hz"
        '
        'gbFreq1b
        '
        Me.gbFreq1b.Controls.Add(Me.apfreq1b)
        Me.gbFreq1b.Location = New System.Drawing.Point(0, 0)
        Me.gbFreq1b.Name = "gbFreq1b"
        Me.gbFreq1b.Size = New System.Drawing.Size(464, 111)
        Me.gbFreq1b.TabIndex = 3
        Me.gbFreq1b.TabStop = False
        Me.gbFreq1b.Text = "Frequency 1"
        '
        'apfreq1b
        '
        Me.apfreq1b.AutoSize = True
        Me.apfreq1b.DigitGroup = True
        Me.apfreq1b.DigitsFrac = 3
        Me.apfreq1b.DigitsInt = 11
        Me.apfreq1b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.apfreq1b.Location = New System.Drawing.Point(6, 21)
        Me.apfreq1b.MaxVal = 360.0R
        Me.apfreq1b.MinStep = 0.0R
        Me.apfreq1b.MinVal = 0.0R
        Me.apfreq1b.Name = "apfreq1b"
        Me.apfreq1b.ShowUnit = True
        Me.apfreq1b.Size = New System.Drawing.Size(448, 82)
        Me.apfreq1b.TabIndex = 2
        Me.apfreq1b.UnitLabel = "Hz"
        '
        'tbsweep
        '
        Me.tbsweep.BackColor = System.Drawing.Color.Transparent
        Me.tbsweep.Controls.Add(Me.sweepTabGroup)
        Me.tbsweep.Location = New System.Drawing.Point(4, 25)
        Me.tbsweep.Name = "tbsweep"
        Me.tbsweep.Padding = New System.Windows.Forms.Padding(3)
        Me.tbsweep.Size = New System.Drawing.Size(999, 377)
        Me.tbsweep.TabIndex = 1
        Me.tbsweep.Text = "SWEEP"
        Me.tbsweep.UseVisualStyleBackColor = True
        '
        'sweepTabGroup
        '
        Me.sweepTabGroup.Controls.Add(Me.tbfsweep)
        Me.sweepTabGroup.Controls.Add(Me.tbpsweep)
        Me.sweepTabGroup.Controls.Add(Me.tblsweep)
        Me.sweepTabGroup.Controls.Add(Me.tbSyncSweep)
        Me.sweepTabGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sweepTabGroup.Location = New System.Drawing.Point(3, 3)
        Me.sweepTabGroup.Name = "sweepTabGroup"
        Me.sweepTabGroup.SelectedIndex = 0
        Me.sweepTabGroup.Size = New System.Drawing.Size(993, 371)
        Me.sweepTabGroup.TabIndex = 79
        '
        'tbfsweep
        '
        Me.tbfsweep.Controls.Add(Me.FrSwOffT)
        Me.tbfsweep.Controls.Add(Me.FrSwDwTi)
        Me.tbfsweep.Controls.Add(Me.FrSwPo)
        Me.tbfsweep.Controls.Add(Me.FreqSweepBlanCb)
        Me.tbfsweep.Controls.Add(Me.apfstopfreq)
        Me.tbfsweep.Controls.Add(Me.apfstartfreq)
        Me.tbfsweep.Controls.Add(Me.gbAlcSweFreq)
        Me.tbfsweep.Controls.Add(Me.btnRFOnOff1)
        Me.tbfsweep.Controls.Add(Me.cbSweDelAuto_tbFreq)
        Me.tbfsweep.Controls.Add(Me.Label5)
        Me.tbfsweep.Controls.Add(Me.Label6)
        Me.tbfsweep.Controls.Add(Me.lblstime_unit)
        Me.tbfsweep.Controls.Add(Me.lblsstep_unit)
        Me.tbfsweep.Controls.Add(Me.btnsweep)
        Me.tbfsweep.Controls.Add(Me.lblstepfsweep)
        Me.tbfsweep.Controls.Add(Me.lbltimesweep)
        Me.tbfsweep.Controls.Add(Me.lblstopfsweep)
        Me.tbfsweep.Controls.Add(Me.gbrepetitionmode)
        Me.tbfsweep.Controls.Add(Me.lblstartfsweep)
        Me.tbfsweep.Controls.Add(Me.gbsweepmode)
        Me.tbfsweep.Location = New System.Drawing.Point(4, 25)
        Me.tbfsweep.Name = "tbfsweep"
        Me.tbfsweep.Padding = New System.Windows.Forms.Padding(3)
        Me.tbfsweep.Size = New System.Drawing.Size(985, 342)
        Me.tbfsweep.TabIndex = 0
        Me.tbfsweep.Text = "FREQ. SWEEP"
        Me.tbfsweep.UseVisualStyleBackColor = True
        '
        'FrSwOffT
        '
        Me.FrSwOffT.DecimalPlaces = 6
        Me.FrSwOffT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrSwOffT.Location = New System.Drawing.Point(422, 174)
        Me.FrSwOffT.Maximum = New Decimal(New Integer() {21000, 0, 0, 0})
        Me.FrSwOffT.Name = "FrSwOffT"
        Me.FrSwOffT.Size = New System.Drawing.Size(67, 20)
        Me.FrSwOffT.TabIndex = 118
        Me.FrSwOffT.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'FrSwDwTi
        '
        Me.FrSwDwTi.DecimalPlaces = 6
        Me.FrSwDwTi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrSwDwTi.Location = New System.Drawing.Point(422, 148)
        Me.FrSwDwTi.Maximum = New Decimal(New Integer() {21000, 0, 0, 0})
        Me.FrSwDwTi.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.FrSwDwTi.Name = "FrSwDwTi"
        Me.FrSwDwTi.Size = New System.Drawing.Size(67, 20)
        Me.FrSwDwTi.TabIndex = 117
        Me.FrSwDwTi.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'FrSwPo
        '
        Me.FrSwPo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrSwPo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FrSwPo.Location = New System.Drawing.Point(421, 120)
        Me.FrSwPo.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.FrSwPo.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.FrSwPo.Name = "FrSwPo"
        Me.FrSwPo.Size = New System.Drawing.Size(49, 20)
        Me.FrSwPo.TabIndex = 3
        Me.FrSwPo.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'FreqSweepBlanCb
        '
        Me.FreqSweepBlanCb.AutoSize = True
        Me.FreqSweepBlanCb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FreqSweepBlanCb.Location = New System.Drawing.Point(369, 209)
        Me.FreqSweepBlanCb.Name = "FreqSweepBlanCb"
        Me.FreqSweepBlanCb.Size = New System.Drawing.Size(123, 17)
        Me.FreqSweepBlanCb.TabIndex = 116
        Me.FreqSweepBlanCb.Text = "RF blank until trigger"
        Me.FreqSweepBlanCb.UseVisualStyleBackColor = True
        '
        'apfstopfreq
        '
        Me.apfstopfreq.DigitGroup = True
        Me.apfstopfreq.DigitsInt = 11
        Me.apfstopfreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apfstopfreq.Location = New System.Drawing.Point(6, 121)
        Me.apfstopfreq.MaxVal = 20000000000.0R
        Me.apfstopfreq.MinStep = 0.0R
        Me.apfstopfreq.MinVal = 1000.0R
        Me.apfstopfreq.Name = "apfstopfreq"
        Me.apfstopfreq.ShowUnit = True
        Me.apfstopfreq.Size = New System.Drawing.Size(340, 82)
        Me.apfstopfreq.TabIndex = 115
        Me.apfstopfreq.UnitLabel = "Hz"
        '
        'apfstartfreq
        '
        Me.apfstartfreq.DigitGroup = True
        Me.apfstartfreq.DigitsInt = 11
        Me.apfstartfreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apfstartfreq.Location = New System.Drawing.Point(6, 19)
        Me.apfstartfreq.MaxVal = 20000000000.0R
        Me.apfstartfreq.MinStep = 0.0R
        Me.apfstartfreq.MinVal = 1000.0R
        Me.apfstartfreq.Name = "apfstartfreq"
        Me.apfstartfreq.ShowUnit = True
        Me.apfstartfreq.Size = New System.Drawing.Size(340, 82)
        Me.apfstartfreq.TabIndex = 114
        Me.apfstartfreq.UnitLabel = "Hz"
        '
        'gbAlcSweFreq
        '
        Me.gbAlcSweFreq.Controls.Add(Me.rbAlcHold_SweFreq)
        Me.gbAlcSweFreq.Controls.Add(Me.rbAlcOn_SweFreq)
        Me.gbAlcSweFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbAlcSweFreq.Location = New System.Drawing.Point(570, 121)
        Me.gbAlcSweFreq.Name = "gbAlcSweFreq"
        Me.gbAlcSweFreq.Size = New System.Drawing.Size(83, 82)
        Me.gbAlcSweFreq.TabIndex = 113
        Me.gbAlcSweFreq.TabStop = False
        Me.gbAlcSweFreq.Text = "ALC Mode"
        '
        'rbAlcHold_SweFreq
        '
        Me.rbAlcHold_SweFreq.AutoSize = True
        Me.rbAlcHold_SweFreq.Checked = True
        Me.rbAlcHold_SweFreq.Location = New System.Drawing.Point(10, 54)
        Me.rbAlcHold_SweFreq.Name = "rbAlcHold_SweFreq"
        Me.rbAlcHold_SweFreq.Size = New System.Drawing.Size(47, 17)
        Me.rbAlcHold_SweFreq.TabIndex = 1
        Me.rbAlcHold_SweFreq.TabStop = True
        Me.rbAlcHold_SweFreq.Text = "Hold"
        Me.rbAlcHold_SweFreq.UseVisualStyleBackColor = True
        '
        'rbAlcOn_SweFreq
        '
        Me.rbAlcOn_SweFreq.AutoSize = True
        Me.rbAlcOn_SweFreq.Location = New System.Drawing.Point(10, 30)
        Me.rbAlcOn_SweFreq.Name = "rbAlcOn_SweFreq"
        Me.rbAlcOn_SweFreq.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOn_SweFreq.TabIndex = 0
        Me.rbAlcOn_SweFreq.Text = "On"
        Me.rbAlcOn_SweFreq.UseVisualStyleBackColor = True
        '
        'btnRFOnOff1
        '
        Me.btnRFOnOff1.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff1.Location = New System.Drawing.Point(519, 234)
        Me.btnRFOnOff1.Name = "btnRFOnOff1"
        Me.btnRFOnOff1.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff1.TabIndex = 83
        Me.btnRFOnOff1.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff1, "Turns RF ON/OFF.")
        Me.btnRFOnOff1.UseVisualStyleBackColor = False
        '
        'cbSweDelAuto_tbFreq
        '
        Me.cbSweDelAuto_tbFreq.AutoSize = True
        Me.cbSweDelAuto_tbFreq.Checked = True
        Me.cbSweDelAuto_tbFreq.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSweDelAuto_tbFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbSweDelAuto_tbFreq.Location = New System.Drawing.Point(518, 175)
        Me.cbSweDelAuto_tbFreq.Name = "cbSweDelAuto_tbFreq"
        Me.cbSweDelAuto_tbFreq.Size = New System.Drawing.Size(48, 17)
        Me.cbSweDelAuto_tbFreq.TabIndex = 82
        Me.cbSweDelAuto_tbFreq.Text = "Auto"
        Me.cbSweDelAuto_tbFreq.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(492, 177)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "ms"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(355, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 27)
    End Sub

End Class
