Partial Class ElbeNo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElbeNo))
        Me.rbVorSouth.UseVisualStyleBackColor = True
        '
        'rbVorMan
        '
        Me.rbVorMan.AutoSize = True
        Me.rbVorMan.Checked = True
        Me.rbVorMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbVorMan.Location = New System.Drawing.Point(6, 43)
        Me.rbVorMan.Name = "rbVorMan"
        Me.rbVorMan.Size = New System.Drawing.Size(60, 17)
        Me.rbVorMan.TabIndex = 122
        Me.rbVorMan.TabStop = True
        Me.rbVorMan.Text = "Manual"
        Me.rbVorMan.UseVisualStyleBackColor = True
        '
        'rbVorNorth
        '
        Me.rbVorNorth.AutoSize = True
        Me.rbVorNorth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbVorNorth.Location = New System.Drawing.Point(6, 110)
        Me.rbVorNorth.Name = "rbVorNorth"
        Me.rbVorNorth.Size = New System.Drawing.Size(109, 17)
        Me.rbVorNorth.TabIndex = 121
        Me.rbVorNorth.Text = "0° (Bearing North)"
        Me.rbVorNorth.UseVisualStyleBackColor = True
        '
        'tbILS
        '
        Me.tbILS.Controls.Add(Me.btn_ils_id_send)
        Me.tbILS.Controls.Add(Me.gb_ils_rep_mode)
        Me.tbILS.Controls.Add(Me.GroupBox17)
        Me.tbILS.Controls.Add(Me.tb_ils_id_string)
        Me.tbILS.Controls.Add(Me.Label61)
        Me.tbILS.Controls.Add(Me.Panel2)
        Me.tbILS.Controls.Add(Me.btnRFOnOff7)
        Me.tbILS.Controls.Add(Me.GroupBox21)
        Me.tbILS.Controls.Add(Me.gpLocalizer)
        Me.tbILS.Controls.Add(Me.ILSstart)
        Me.tbILS.Controls.Add(Me.gpGlidePath)
        Me.tbILS.Location = New System.Drawing.Point(4, 25)
        Me.tbILS.Name = "tbILS"
        Me.tbILS.Padding = New System.Windows.Forms.Padding(3)
        Me.tbILS.Size = New System.Drawing.Size(708, 305)
        Me.tbILS.TabIndex = 3
        Me.tbILS.Text = "ILS "
        Me.tbILS.UseVisualStyleBackColor = True
        '
        'btn_ils_id_send
        '
        Me.btn_ils_id_send.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ils_id_send.Location = New System.Drawing.Point(629, 103)
        Me.btn_ils_id_send.Name = "btn_ils_id_send"
        Me.btn_ils_id_send.Size = New System.Drawing.Size(44, 21)
        Me.btn_ils_id_send.TabIndex = 145
        Me.btn_ils_id_send.Text = "Send"
        Me.btn_ils_id_send.UseVisualStyleBackColor = True
        '
        'gb_ils_rep_mode
        '
        Me.gb_ils_rep_mode.Controls.Add(Me.rb_ils_rep_mode_periodic)
        Me.gb_ils_rep_mode.Controls.Add(Me.rb_ils_rep_mode_continuous)
        Me.gb_ils_rep_mode.Controls.Add(Me.Label59)
        Me.gb_ils_rep_mode.Location = New System.Drawing.Point(578, 152)
        Me.gb_ils_rep_mode.Name = "gb_ils_rep_mode"
        Me.gb_ils_rep_mode.Size = New System.Drawing.Size(117, 68)
        Me.gb_ils_rep_mode.TabIndex = 144
        Me.gb_ils_rep_mode.TabStop = False
        '
        'rb_ils_rep_mode_periodic
        '
        Me.rb_ils_rep_mode_periodic.AutoSize = True
        Me.rb_ils_rep_mode_periodic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_ils_rep_mode_periodic.Location = New System.Drawing.Point(4, 21)
        Me.rb_ils_rep_mode_periodic.Name = "rb_ils_rep_mode_periodic"
        Me.rb_ils_rep_mode_periodic.Size = New System.Drawing.Size(63, 17)
        Me.rb_ils_rep_mode_periodic.TabIndex = 135
        Me.rb_ils_rep_mode_periodic.TabStop = True
        Me.rb_ils_rep_mode_periodic.Text = "Periodic"
        Me.rb_ils_rep_mode_periodic.UseVisualStyleBackColor = True
        '
        'rb_ils_rep_mode_continuous
        '
        Me.rb_ils_rep_mode_continuous.AutoSize = True
        Me.rb_ils_rep_mode_continuous.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_ils_rep_mode_continuous.Location = New System.Drawing.Point(4, 39)
        Me.rb_ils_rep_mode_continuous.Name = "rb_ils_rep_mode_continuous"
        Me.rb_ils_rep_mode_continuous.Size = New System.Drawing.Size(78, 17)
        Me.rb_ils_rep_mode_continuous.TabIndex = 136
        Me.rb_ils_rep_mode_continuous.TabStop = True
        Me.rb_ils_rep_mode_continuous.Text = "Continuous"
        Me.rb_ils_rep_mode_continuous.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(0, -2)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(85, 13)
        Me.Label59.TabIndex = 131
        Me.Label59.Text = "Repetition Mode"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.rb_ils_id_on)
        Me.GroupBox17.Controls.Add(Me.rb_ils_id_off)
        Me.GroupBox17.Controls.Add(Me.Label60)
        Me.GroupBox17.Location = New System.Drawing.Point(578, 16)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(86, 61)
        Me.GroupBox17.TabIndex = 143
        Me.GroupBox17.TabStop = False
        '
        'rb_ils_id_on
        '
        Me.rb_ils_id_on.AutoSize = True
        Me.rb_ils_id_on.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_ils_id_on.Location = New System.Drawing.Point(8, 17)
        Me.rb_ils_id_on.Name = "rb_ils_id_on"
        Me.rb_ils_id_on.Size = New System.Drawing.Size(39, 17)
        Me.rb_ils_id_on.TabIndex = 133
        Me.rb_ils_id_on.TabStop = True
        Me.rb_ils_id_on.Text = "On"
        Me.rb_ils_id_on.UseVisualStyleBackColor = True
        '
        'rb_ils_id_off
        '
        Me.rb_ils_id_off.AutoSize = True
        Me.rb_ils_id_off.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_ils_id_off.Location = New System.Drawing.Point(8, 34)
        Me.rb_ils_id_off.Name = "rb_ils_id_off"
        Me.rb_ils_id_off.Size = New System.Drawing.Size(39, 17)
        Me.rb_ils_id_off.TabIndex = 134
        Me.rb_ils_id_off.TabStop = True
        Me.rb_ils_id_off.Text = "Off"
        Me.rb_ils_id_off.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(67, 13)
        Me.Label60.TabIndex = 130
        Me.Label60.Text = "Identification"
        '
        'tb_ils_id_string
        '
        Me.tb_ils_id_string.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tb_ils_id_string.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_ils_id_string.Location = New System.Drawing.Point(581, 103)
        Me.tb_ils_id_string.MaxLength = 4
        Me.tb_ils_id_string.Name = "tb_ils_id_string"
        Me.tb_ils_id_string.Size = New System.Drawing.Size(48, 20)
        Me.tb_ils_id_string.TabIndex = 142
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(579, 90)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(18, 13)
        Me.Label61.TabIndex = 141
        Me.Label61.Text = "ID"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Apc_IlsAm0)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Apc_IlsAm1)
        Me.Panel2.Location = New System.Drawing.Point(13, 145)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(358, 130)
        Me.Panel2.TabIndex = 136
        '
        'Apc_IlsAm0
        '
        Me.Apc_IlsAm0.DigitGroup = True
        Me.Apc_IlsAm0.DigitsFrac = 2
        Me.Apc_IlsAm0.DigitsInt = 2
        Me.Apc_IlsAm0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_IlsAm0.Location = New System.Drawing.Point(6, 34)
        Me.Apc_IlsAm0.MaxVal = 48.75R
        Me.Apc_IlsAm0.MinStep = 0.01R
        Me.Apc_IlsAm0.MinVal = 0R
        Me.Apc_IlsAm0.Name = "Apc_IlsAm0"
        Me.Apc_IlsAm0.ShowUnit = True
        Me.Apc_IlsAm0.Size = New System.Drawing.Size(143, 82)
        Me.Apc_IlsAm0.TabIndex = 124
        Me.Apc_IlsAm0.UnitLabel = "%"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(191, 18)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(92, 13)
        Me.Label35.TabIndex = 127
        Me.Label35.Text = "150 Hz AM Depth"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(4, 18)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(86, 13)
        Me.Label39.TabIndex = 125
        Me.Label39.Text = "90 Hz AM Depth"
        '
        'Apc_IlsAm1
        '
        Me.Apc_IlsAm1.DigitGroup = True
        Me.Apc_IlsAm1.DigitsFrac = 2
        Me.Apc_IlsAm1.DigitsInt = 2
        Me.Apc_IlsAm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_IlsAm1.Location = New System.Drawing.Point(193, 34)
        Me.Apc_IlsAm1.MaxVal = 48.75R
        Me.Apc_IlsAm1.MinStep = 0.01R
        Me.Apc_IlsAm1.MinVal = 0R
        Me.Apc_IlsAm1.Name = "Apc_IlsAm1"
        Me.Apc_IlsAm1.ShowUnit = True
        Me.Apc_IlsAm1.Size = New System.Drawing.Size(143, 82)
        Me.Apc_IlsAm1.TabIndex = 126
        Me.Apc_IlsAm1.UnitLabel = "%"
        '
        'btnRFOnOff7
        '
        Me.btnRFOnOff7.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff7.Location = New System.Drawing.Point(491, 237)
        Me.btnRFOnOff7.Name = "btnRFOnOff7"
        Me.btnRFOnOff7.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff7.TabIndex = 135
        Me.btnRFOnOff7.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff7, "Turns RF ON/OFF.")
        Me.btnRFOnOff7.UseVisualStyleBackColor = False
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.rbIlsGs)
        Me.GroupBox21.Controls.Add(Me.rbIlsLoc)
        Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(400, 10)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(154, 118)
        Me.GroupBox21.TabIndex = 134
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Select ILS mode"
        '
        'rbIlsGs
        '
        Me.rbIlsGs.AutoSize = True
        Me.rbIlsGs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbIlsGs.Location = New System.Drawing.Point(20, 65)
        Me.rbIlsGs.Name = "rbIlsGs"
        Me.rbIlsGs.Size = New System.Drawing.Size(71, 17)
        Me.rbIlsGs.TabIndex = 124
        Me.rbIlsGs.Text = "GlidePath"
        Me.rbIlsGs.UseVisualStyleBackColor = True
        '
        'rbIlsLoc
        '
        Me.rbIlsLoc.AutoSize = True
        Me.rbIlsLoc.Checked = True
        Me.rbIlsLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbIlsLoc.Location = New System.Drawing.Point(20, 32)
        Me.rbIlsLoc.Name = "rbIlsLoc"
        Me.rbIlsLoc.Size = New System.Drawing.Size(67, 17)
        Me.rbIlsLoc.TabIndex = 123
        Me.rbIlsLoc.TabStop = True
        Me.rbIlsLoc.Text = "Localizer"
        Me.rbIlsLoc.UseVisualStyleBackColor = True
        '
        'gpLocalizer
        '
        Me.gpLocalizer.Controls.Add(Me.rbLocFlag)
        Me.gpLocalizer.Controls.Add(Me.rbLocRight)
        Me.gpLocalizer.Controls.Add(Me.rbLocLeft)
        Me.gpLocalizer.Controls.Add(Me.rbLocMan)
        Me.gpLocalizer.Controls.Add(Me.rbLocCenterline)
        Me.gpLocalizer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpLocalizer.Location = New System.Drawing.Point(11, 10)
        Me.gpLocalizer.Name = "gpLocalizer"
        Me.gpLocalizer.Size = New System.Drawing.Size(172, 118)
        Me.gpLocalizer.TabIndex = 131
        Me.gpLocalizer.TabStop = False
        Me.gpLocalizer.Text = "Localizer Settings"
        '
        'rbLocFlag
        '
        Me.rbLocFlag.AutoSize = True
        Me.rbLocFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLocFlag.Location = New System.Drawing.Point(87, 96)
        Me.rbLocFlag.Name = "rbLocFlag"
        Me.rbLocFlag.Size = New System.Drawing.Size(45, 17)
        Me.rbLocFlag.TabIndex = 125
        Me.rbLocFlag.Text = "Flag"
        Me.rbLocFlag.UseVisualStyleBackColor = True
        '
        'rbLocRight
        '
        Me.rbLocRight.AutoSize = True
        Me.rbLocRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLocRight.Location = New System.Drawing.Point(87, 73)
        Me.rbLocRight.Name = "rbLocRight"
        Me.rbLocRight.Size = New System.Drawing.Size(66, 17)
        Me.rbLocRight.TabIndex = 124
        Me.rbLocRight.Text = "Fly Right"
        Me.rbLocRight.UseVisualStyleBackColor = True
        '
        'rbLocLeft
        '
        Me.rbLocLeft.AutoSize = True
        Me.rbLocLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLocLeft.Location = New System.Drawing.Point(87, 50)
        Me.rbLocLeft.Name = "rbLocLeft"
        Me.rbLocLeft.Size = New System.Drawing.Size(59, 17)
        Me.rbLocLeft.TabIndex = 123
        Me.rbLocLeft.Text = "Fly Left"
        Me.rbLocLeft.UseVisualStyleBackColor = True
        '
        'rbLocMan
        '
        Me.rbLocMan.AutoSize = True
        Me.rbLocMan.Checked = True
        Me.rbLocMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLocMan.Location = New System.Drawing.Point(7, 28)
        Me.rbLocMan.Name = "rbLocMan"
        Me.rbLocMan.Size = New System.Drawing.Size(60, 17)
        Me.rbLocMan.TabIndex = 122
        Me.rbLocMan.TabStop = True
        Me.rbLocMan.Text = "Manual"
        Me.rbLocMan.UseVisualStyleBackColor = True
        '
        'rbLocCenterline
        '
        Me.rbLocCenterline.AutoSize = True
        Me.rbLocCenterline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLocCenterline.Location = New System.Drawing.Point(87, 27)
        Me.rbLocCenterline.Name = "rbLocCenterline"
        Me.rbLocCenterline.Size = New System.Drawing.Size(72, 17)
        Me.rbLocCenterline.TabIndex = 121
        Me.rbLocCenterline.Text = "Centerline"
        Me.rbLocCenterline.UseVisualStyleBackColor = True
        '
        'ILSstart
        '
        Me.ILSstart.BackColor = System.Drawing.Color.OrangeRed
        Me.ILSstart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ILSstart.Location = New System.Drawing.Point(386, 250)
        Me.ILSstart.Name = "ILSstart"
        Me.ILSstart.Size = New System.Drawing.Size(76, 42)
        Me.ILSstart.TabIndex = 131
        Me.ILSstart.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.ILSstart, "Perform ILS  test")
        Me.ILSstart.UseVisualStyleBackColor = False
        '
        'gpGlidePath
        '
        Me.gpGlidePath.Controls.Add(Me.rbGsFlag)
        Me.gpGlidePath.Controls.Add(Me.rbGsDown)
        Me.gpGlidePath.Controls.Add(Me.rbGsUp)
        Me.gpGlidePath.Controls.Add(Me.rbGsMan)
        Me.gpGlidePath.Controls.Add(Me.rbGsAngle)
        Me.gpGlidePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpGlidePath.Location = New System.Drawing.Point(197, 10)
        Me.gpGlidePath.Name = "gpGlidePath"
        Me.gpGlidePath.Size = New System.Drawing.Size(186, 118)
        Me.gpGlidePath.TabIndex = 130
        Me.gpGlidePath.TabStop = False
        Me.gpGlidePath.Text = "GlidePath Settings"
        '
        'rbGsFlag
        '
        Me.rbGsFlag.AutoSize = True
        Me.rbGsFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbGsFlag.Location = New System.Drawing.Point(96, 96)
        Me.rbGsFlag.Name = "rbGsFlag"
        Me.rbGsFlag.Size = New System.Drawing.Size(45, 17)
        Me.rbGsFlag.TabIndex = 125
        Me.rbGsFlag.Text = "Flag"
        Me.rbGsFlag.UseVisualStyleBackColor = True
        '
        'rbGsDown
        '
        Me.rbGsDown.AutoSize = True
        Me.rbGsDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbGsDown.Location = New System.Drawing.Point(96, 73)
        Me.rbGsDown.Name = "rbGsDown"
        Me.rbGsDown.Size = New System.Drawing.Size(69, 17)
        Me.rbGsDown.TabIndex = 124
        Me.rbGsDown.Text = "Fly Down"
        Me.rbGsDown.UseVisualStyleBackColor = True
        '
        'rbGsUp
        '
        Me.rbGsUp.AutoSize = True
        Me.rbGsUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbGsUp.Location = New System.Drawing.Point(96, 50)
        Me.rbGsUp.Name = "rbGsUp"
        Me.rbGsUp.Size = New System.Drawing.Size(55, 17)
        Me.rbGsUp.TabIndex = 123
        Me.rbGsUp.Text = "Fly Up"
        Me.rbGsUp.UseVisualStyleBackColor = True
        '
        'rbGsMan
        '
        Me.rbGsMan.AutoSize = True
        Me.rbGsMan.Checked = True
        Me.rbGsMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbGsMan.Location = New System.Drawing.Point(20, 28)
        Me.rbGsMan.Name = "rbGsMan"
        Me.rbGsMan.Size = New System.Drawing.Size(60, 17)
        Me.rbGsMan.TabIndex = 122
        Me.rbGsMan.TabStop = True
        Me.rbGsMan.Text = "Manual"
        Me.rbGsMan.UseVisualStyleBackColor = True
        '
        'rbGsAngle
        '
        Me.rbGsAngle.AutoSize = True
        Me.rbGsAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbGsAngle.Location = New System.Drawing.Point(96, 27)
        Me.rbGsAngle.Name = "rbGsAngle"
        Me.rbGsAngle.Size = New System.Drawing.Size(52, 17)
        Me.rbGsAngle.TabIndex = 121
        Me.rbGsAngle.Text = "Angle"
        Me.rbGsAngle.UseVisualStyleBackColor = True
        '
        'tab_dme
        '
        Me.tab_dme.Controls.Add(Me.btn_dme_move_delay_entry_up)
        Me.tab_dme.Controls.Add(Me.btn_dme_move_delay_entry_down)
        Me.tab_dme.Controls.Add(Me.btn_dme_remove_selected_delay_entry)
        Me.tab_dme.Controls.Add(Me.lbx_dme_pulse_pair_delays)
        Me.tab_dme.Controls.Add(Me.Panel9)
        Me.tab_dme.Controls.Add(Me.Panel11)
        Me.tab_dme.Controls.Add(Me.Panel10)
        Me.tab_dme.Controls.Add(Me.Panel8)
        Me.tab_dme.Controls.Add(Me.Panel7)
        Me.tab_dme.Controls.Add(Me.gb_dme_filter)
        Me.tab_dme.Controls.Add(Me.btn_dme_rf_state)
        Me.tab_dme.Controls.Add(Me.btn_dme_state)
        Me.tab_dme.Location = New System.Drawing.Point(4, 25)
        Me.tab_dme.Name = "tab_dme"
        Me.tab_dme.Size = New System.Drawing.Size(708, 305)
        Me.tab_dme.TabIndex = 7
        Me.tab_dme.Text = "DME"
        Me.tab_dme.UseVisualStyleBackColor = True
        '
        'btn_dme_move_delay_entry_up
        '
        Me.btn_dme_move_delay_entry_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_dme_move_delay_entry_up.Location = New System.Drawing.Point(425, 253)
        Me.btn_dme_move_delay_entry_up.Name = "btn_dme_move_delay_entry_up"
        Me.btn_dme_move_delay_entry_up.Size = New System.Drawing.Size(30, 23)
        Me.btn_dme_move_delay_entry_up.TabIndex = 147
        Me.btn_dme_move_delay_entry_up.Text = "▲"
        Me.btn_dme_move_delay_entry_up.UseVisualStyleBackColor = True
        '
        'btn_dme_move_delay_entry_down
        '
        Me.btn_dme_move_delay_entry_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_dme_move_delay_entry_down.Location = New System.Drawing.Point(425, 275)
        Me.btn_dme_move_delay_entry_down.Name = "btn_dme_move_delay_entry_down"
        Me.btn_dme_move_delay_entry_down.Size = New System.Drawing.Size(30, 23)
        Me.btn_dme_move_delay_entry_down.TabIndex = 146
        Me.btn_dme_move_delay_entry_down.Text = "▼"
        Me.btn_dme_move_delay_entry_down.UseVisualStyleBackColor = True
        '
        'btn_dme_remove_selected_delay_entry
        '
        Me.btn_dme_remove_selected_delay_entry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_dme_remove_selected_delay_entry.Location = New System.Drawing.Point(425, 215)
        Me.btn_dme_remove_selected_delay_entry.Name = "btn_dme_remove_selected_delay_entry"
        Me.btn_dme_remove_selected_delay_entry.Size = New System.Drawing.Size(70, 36)
        Me.btn_dme_remove_selected_delay_entry.TabIndex = 145
        Me.btn_dme_remove_selected_delay_entry.Text = "Remove Selected"
        Me.btn_dme_remove_selected_delay_entry.UseVisualStyleBackColor = True
        '
        'lbx_dme_pulse_pair_delays
        '
        Me.lbx_dme_pulse_pair_delays.FormattingEnabled = True
        Me.lbx_dme_pulse_pair_delays.ItemHeight = 16
        Me.lbx_dme_pulse_pair_delays.Location = New System.Drawing.Point(301, 215)
        Me.lbx_dme_pulse_pair_delays.Name = "lbx_dme_pulse_pair_delays"
        Me.lbx_dme_pulse_pair_delays.Size = New System.Drawing.Size(122, 84)
        Me.lbx_dme_pulse_pair_delays.TabIndex = 143
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.btn_dme_pulse_fall_time_units)
        Me.Panel9.Controls.Add(Me.Label64)
        Me.Panel9.Controls.Add(Me.input_pulse_fall_time)
        Me.Panel9.Location = New System.Drawing.Point(252, 104)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(244, 101)
        Me.Panel9.TabIndex = 140
        '
        'btn_dme_pulse_fall_time_units
        '
        Me.btn_dme_pulse_fall_time_units.Enabled = False
        Me.btn_dme_pulse_fall_time_units.Location = New System.Drawing.Point(193, 45)
        Me.btn_dme_pulse_fall_time_units.Name = "btn_dme_pulse_fall_time_units"
        Me.btn_dme_pulse_fall_time_units.Size = New System.Drawing.Size(44, 23)
        Me.btn_dme_pulse_fall_time_units.TabIndex = 20
        Me.btn_dme_pulse_fall_time_units.Text = "us"
        Me.btn_dme_pulse_fall_time_units.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(3, 3)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(78, 13)
        Me.Label64.TabIndex = 19
        Me.Label64.Text = "Pulse Fall Time"
        '
        'input_pulse_fall_time
        '
        Me.input_pulse_fall_time.DigitsFrac = 3
        Me.input_pulse_fall_time.DigitsInt = 3
        Me.input_pulse_fall_time.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.input_pulse_fall_time.Location = New System.Drawing.Point(6, 16)
        Me.input_pulse_fall_time.MaxVal = 100.0R
        Me.input_pulse_fall_time.MinStep = 8.0E-03R
        Me.input_pulse_fall_time.MinVal = 0.1R
        Me.input_pulse_fall_time.Name = "input_pulse_fall_time"
        Me.input_pulse_fall_time.Size = New System.Drawing.Size(184, 82)
        Me.input_pulse_fall_time.TabIndex = 18
        Me.input_pulse_fall_time.UnitLabel = "us"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.btn_dme_add_delay_entry)
        Me.Panel11.Controls.Add(Me.btn_dme_delay_between_pulse_pairs_units)
        Me.Panel11.Controls.Add(Me.Label66)
        Me.Panel11.Controls.Add(Me.input_delay_between_pulse_pairs)
        Me.Panel11.Location = New System.Drawing.Point(3, 207)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(295, 97)
        Me.Panel11.TabIndex = 142
        '
        'btn_dme_add_delay_entry
        '
        Me.btn_dme_add_delay_entry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_dme_add_delay_entry.Location = New System.Drawing.Point(246, 70)
        Me.btn_dme_add_delay_entry.Name = "btn_dme_add_delay_entry"
        Me.btn_dme_add_delay_entry.Size = New System.Drawing.Size(48, 26)
        Me.btn_dme_add_delay_entry.TabIndex = 144
        Me.btn_dme_add_delay_entry.Text = "Add"
        Me.btn_dme_add_delay_entry.UseVisualStyleBackColor = True
        '
        'btn_dme_delay_between_pulse_pairs_units
        '
        Me.btn_dme_delay_between_pulse_pairs_units.Enabled = False
        Me.btn_dme_delay_between_pulse_pairs_units.Location = New System.Drawing.Point(246, 42)
        Me.btn_dme_delay_between_pulse_pairs_units.Name = "btn_dme_delay_between_pulse_pairs_units"
        Me.btn_dme_delay_between_pulse_pairs_units.Size = New System.Drawing.Size(44, 23)
        Me.btn_dme_delay_between_pulse_pairs_units.TabIndex = 20
        Me.btn_dme_delay_between_pulse_pairs_units.Text = "us"
        Me.btn_dme_delay_between_pulse_pairs_units.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(3, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(133, 13)
        Me.Label66.TabIndex = 19
        Me.Label66.Text = "Delay between Pulse Pairs"
        '
        'input_delay_between_pulse_pairs
        '
        Me.input_delay_between_pulse_pairs.DigitsFrac = 3
        Me.input_delay_between_pulse_pairs.DigitsInt = 5
        Me.input_delay_between_pulse_pairs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.input_delay_between_pulse_pairs.Location = New System.Drawing.Point(6, 12)
        Me.input_delay_between_pulse_pairs.MaxVal = 10000.0R
        Me.input_delay_between_pulse_pairs.MinStep = 8.0E-03R
        Me.input_delay_between_pulse_pairs.MinVal = 10.0R
        Me.input_delay_between_pulse_pairs.Name = "input_delay_between_pulse_pairs"
        Me.input_delay_between_pulse_pairs.Size = New System.Drawing.Size(240, 82)
        Me.input_delay_between_pulse_pairs.TabIndex = 18
        Me.input_delay_between_pulse_pairs.UnitLabel = "us"
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.btn_dme_pulse_pair_spacing_units)
        Me.Panel10.Controls.Add(Me.Label65)
        Me.Panel10.Controls.Add(Me.input_pulse_pair_spacing)
        Me.Panel10.Location = New System.Drawing.Point(3, 104)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(247, 101)
        Me.Panel10.TabIndex = 141
        '
        'btn_dme_pulse_pair_spacing_units
        '
        Me.btn_dme_pulse_pair_spacing_units.Enabled = False
        Me.btn_dme_pulse_pair_spacing_units.Location = New System.Drawing.Point(193, 45)
        Me.btn_dme_pulse_pair_spacing_units.Name = "btn_dme_pulse_pair_spacing_units"
        Me.btn_dme_pulse_pair_spacing_units.Size = New System.Drawing.Size(44, 23)
        Me.btn_dme_pulse_pair_spacing_units.TabIndex = 20
        Me.btn_dme_pulse_pair_spacing_units.Text = "us"
        Me.btn_dme_pulse_pair_spacing_units.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(3, 3)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(96, 13)
        Me.Label65.TabIndex = 19
        Me.Label65.Text = "Pulse Pair Spacing"
        '
        'input_pulse_pair_spacing
        '
        Me.input_pulse_pair_spacing.DigitsFrac = 3
        Me.input_pulse_pair_spacing.DigitsInt = 3
        Me.input_pulse_pair_spacing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.input_pulse_pair_spacing.Location = New System.Drawing.Point(6, 16)
        Me.input_pulse_pair_spacing.MaxVal = 100.0R
        Me.input_pulse_pair_spacing.MinStep = 8.0E-03R
        Me.input_pulse_pair_spacing.MinVal = 0.1R
        Me.input_pulse_pair_spacing.Name = "input_pulse_pair_spacing"
        Me.input_pulse_pair_spacing.Size = New System.Drawing.Size(184, 82)
        Me.input_pulse_pair_spacing.TabIndex = 18
        Me.input_pulse_pair_spacing.UnitLabel = "us"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.btn_dme_pulse_rise_time_units)
        Me.Panel8.Controls.Add(Me.Label63)
        Me.Panel8.Controls.Add(Me.input_pulse_rise_time)
        Me.Panel8.Location = New System.Drawing.Point(252, 2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(244, 101)
        Me.Panel8.TabIndex = 139
        '
        'btn_dme_pulse_rise_time_units
        '
        Me.btn_dme_pulse_rise_time_units.Enabled = False
        Me.btn_dme_pulse_rise_time_units.Location = New System.Drawing.Point(196, 45)
        Me.btn_dme_pulse_rise_time_units.Name = "btn_dme_pulse_rise_time_units"
        Me.btn_dme_pulse_rise_time_units.Size = New System.Drawing.Size(44, 23)
        Me.btn_dme_pulse_rise_time_units.TabIndex = 20
        Me.btn_dme_pulse_rise_time_units.Text = "us"
        Me.btn_dme_pulse_rise_time_units.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(3, 3)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(83, 13)
        Me.Label63.TabIndex = 19
        Me.Label63.Text = "Pulse Rise Time"
        '
        'input_pulse_rise_time
        '
        Me.input_pulse_rise_time.DigitsFrac = 3
        Me.input_pulse_rise_time.DigitsInt = 3
        Me.input_pulse_rise_time.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.input_pulse_rise_time.Location = New System.Drawing.Point(6, 16)
        Me.input_pulse_rise_time.MaxVal = 100.0R
        Me.input_pulse_rise_time.MinStep = 8.0E-03R
        Me.input_pulse_rise_time.MinVal = 0.1R
        Me.input_pulse_rise_time.Name = "input_pulse_rise_time"
        Me.input_pulse_rise_time.Size = New System.Drawing.Size(184, 82)
        Me.input_pulse_rise_time.TabIndex = 18
        Me.input_pulse_rise_time.UnitLabel = "us"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.btn_dme_pulse_width_units)
        Me.Panel7.Controls.Add(Me.Label62)
        Me.Panel7.Controls.Add(Me.input_pulse_width)
        Me.Panel7.Location = New System.Drawing.Point(3, 2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(247, 101)
        Me.Panel7.TabIndex = 138
        '
        'btn_dme_pulse_width_units
        '
        Me.btn_dme_pulse_width_units.Enabled = False
        Me.btn_dme_pulse_width_units.FlatAppearance.BorderSize = 0
        Me.btn_dme_pulse_width_units.Location = New System.Drawing.Point(196, 45)
        Me.btn_dme_pulse_width_units.Name = "btn_dme_pulse_width_units"
        Me.btn_dme_pulse_width_units.Size = New System.Drawing.Size(44, 23)
        Me.btn_dme_pulse_width_units.TabIndex = 20
        Me.btn_dme_pulse_width_units.Text = "us"
        Me.btn_dme_pulse_width_units.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(3, 3)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(64, 13)
        Me.Label62.TabIndex = 19
        Me.Label62.Text = "Pulse Width"
        '
        'input_pulse_width
        '
        Me.input_pulse_width.DigitsFrac = 3
        Me.input_pulse_width.DigitsInt = 3
        Me.input_pulse_width.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.input_pulse_width.Location = New System.Drawing.Point(6, 16)
        Me.input_pulse_width.MaxVal = 100.0R
        Me.input_pulse_width.MinStep = 8.0E-03R
        Me.input_pulse_width.MinVal = 0.1R
        Me.input_pulse_width.Name = "input_pulse_width"
        Me.input_pulse_width.Size = New System.Drawing.Size(184, 82)
        Me.input_pulse_width.TabIndex = 18
        Me.input_pulse_width.UnitLabel = "us"
        '
        'gb_dme_filter
        '
        Me.gb_dme_filter.Controls.Add(Me.rb_dme_filter_cos2)
        Me.gb_dme_filter.Controls.Add(Me.rb_dme_filter_cos)
        Me.gb_dme_filter.Controls.Add(Me.rb_dme_filter_gauss)
        Me.gb_dme_filter.Controls.Add(Me.rb_dme_filter_linear)
        Me.gb_dme_filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb_dme_filter.Location = New System.Drawing.Point(502, 3)
        Me.gb_dme_filter.Name = "gb_dme_filter"
        Me.gb_dme_filter.Size = New System.Drawing.Size(92, 118)
        Me.gb_dme_filter.TabIndex = 137
        Me.gb_dme_filter.TabStop = False
        Me.gb_dme_filter.Text = "Filter"
        '
        'rb_dme_filter_cos2
        '
        Me.rb_dme_filter_cos2.AutoSize = True
        Me.rb_dme_filter_cos2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rb_dme_filter_cos2.Location = New System.Drawing.Point(6, 89)
        Me.rb_dme_filter_cos2.Name = "rb_dme_filter_cos2"
        Me.rb_dme_filter_cos2.Size = New System.Drawing.Size(49, 17)
        Me.rb_dme_filter_cos2.TabIndex = 125
        Me.rb_dme_filter_cos2.Text = "Cos2"
        Me.rb_dme_filter_cos2.UseVisualStyleBackColor = True
        '
        'rb_dme_filter_cos
        '
        Me.rb_dme_filter_cos.AutoSize = True
        Me.rb_dme_filter_cos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rb_dme_filter_cos.Location = New System.Drawing.Point(6, 66)
        Me.rb_dme_filter_cos.Name = "rb_dme_filter_cos"
        Me.rb_dme_filter_cos.Size = New System.Drawing.Size(43, 17)
        Me.rb_dme_filter_cos.TabIndex = 124
        Me.rb_dme_filter_cos.Text = "Cos"
        Me.rb_dme_filter_cos.UseVisualStyleBackColor = True
        '
        'rb_dme_filter_gauss
        '
        Me.rb_dme_filter_gauss.AutoSize = True
        Me.rb_dme_filter_gauss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rb_dme_filter_gauss.Location = New System.Drawing.Point(6, 43)
        Me.rb_dme_filter_gauss.Name = "rb_dme_filter_gauss"
        Me.rb_dme_filter_gauss.Size = New System.Drawing.Size(55, 17)
        Me.rb_dme_filter_gauss.TabIndex = 123
        Me.rb_dme_filter_gauss.Text = "Gauss"
        Me.rb_dme_filter_gauss.UseVisualStyleBackColor = True
        '
        'rb_dme_filter_linear
        '
        Me.rb_dme_filter_linear.AutoSize = True
        Me.rb_dme_filter_linear.Checked = True
        Me.rb_dme_filter_linear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rb_dme_filter_linear.Location = New System.Drawing.Point(6, 20)
        Me.rb_dme_filter_linear.Name = "rb_dme_filter_linear"
        Me.rb_dme_filter_linear.Size = New System.Drawing.Size(54, 17)
        Me.rb_dme_filter_linear.TabIndex = 121
        Me.rb_dme_filter_linear.TabStop = True
        Me.rb_dme_filter_linear.Text = "Linear"
        Me.rb_dme_filter_linear.UseVisualStyleBackColor = True
        '
        'btn_dme_rf_state
        '
        Me.btn_dme_rf_state.BackColor = System.Drawing.Color.LawnGreen
        Me.btn_dme_rf_state.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_dme_rf_state.Location = New System.Drawing.Point(558, 236)
        Me.btn_dme_rf_state.Name = "btn_dme_rf_state"
        Me.btn_dme_rf_state.Size = New System.Drawing.Size(134, 62)
        Me.btn_dme_rf_state.TabIndex = 136
        Me.btn_dme_rf_state.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btn_dme_rf_state, "Turns RF ON/OFF.")
        Me.btn_dme_rf_state.UseVisualStyleBackColor = False
        '
        'btn_dme_state
        '
        Me.btn_dme_state.BackColor = System.Drawing.Color.OrangeRed
        Me.btn_dme_state.Location = New System.Drawing.Point(558, 188)
        Me.btn_dme_state.Name = "btn_dme_state"
        Me.btn_dme_state.Size = New System.Drawing.Size(76, 42)
        Me.btn_dme_state.TabIndex = 12
        Me.btn_dme_state.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btn_dme_state, "Start/Stop Pulse Modulation.")
        Me.btn_dme_state.UseVisualStyleBackColor = False
        '
        'tbReference
        '
        Me.tbReference.BackColor = System.Drawing.Color.Transparent
        Me.tbReference.Controls.Add(Me.gb_clk_output)
        Me.tbReference.Controls.Add(Me.gpRefOutp2)
        Me.tbReference.Controls.Add(Me.gpRefSel2)
        Me.tbReference.Controls.Add(Me.panelRef2)
        Me.tbReference.Controls.Add(Me.panelRef)
        Me.tbReference.Controls.Add(Me.gpRefOutp)
        Me.tbReference.Controls.Add(Me.gpRefSel)
        Me.tbReference.Location = New System.Drawing.Point(4, 25)
        Me.tbReference.Name = "tbReference"
        Me.tbReference.Padding = New System.Windows.Forms.Padding(3)
        Me.tbReference.Size = New System.Drawing.Size(999, 377)
        Me.tbReference.TabIndex = 2
        Me.tbReference.Text = "REFERENCE"
        Me.tbReference.UseVisualStyleBackColor = True
        '
        'gb_clk_output
        '
        Me.gb_clk_output.Controls.Add(Me.rb_clock_out_enable)
        Me.gb_clk_output.Controls.Add(Me.rb_clock_out_disable)
        Me.gb_clk_output.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb_clk_output.Location = New System.Drawing.Point(418, 6)
        Me.gb_clk_output.Name = "gb_clk_output"
        Me.gb_clk_output.Size = New System.Drawing.Size(215, 52)
        Me.gb_clk_output.TabIndex = 13
        Me.gb_clk_output.TabStop = False
        Me.gb_clk_output.Text = "Enable CLK Output"
        '
        'rb_clock_out_enable
        '
        Me.rb_clock_out_enable.AutoSize = True
        Me.rb_clock_out_enable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_clock_out_enable.Location = New System.Drawing.Point(107, 20)
        Me.rb_clock_out_enable.Name = "rb_clock_out_enable"
        Me.rb_clock_out_enable.Size = New System.Drawing.Size(76, 19)
        Me.rb_clock_out_enable.TabIndex = 3
        Me.rb_clock_out_enable.TabStop = True
        Me.rb_clock_out_enable.Text = "CLK OUT"
        Me.rb_clock_out_enable.UseVisualStyleBackColor = True
        '
        'rb_clock_out_disable
        '
        Me.rb_clock_out_disable.AutoSize = True
        Me.rb_clock_out_disable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_clock_out_disable.Location = New System.Drawing.Point(6, 20)
        Me.rb_clock_out_disable.Name = "rb_clock_out_disable"
        Me.rb_clock_out_disable.Size = New System.Drawing.Size(74, 19)
        Me.rb_clock_out_disable.TabIndex = 2
        Me.rb_clock_out_disable.TabStop = True
        Me.rb_clock_out_disable.Text = "Disabled"
        Me.rb_clock_out_disable.UseVisualStyleBackColor = True
        '
        'gpRefOutp2
        '
        Me.gpRefOutp2.Controls.Add(Me.rbRefOutp1002)
        Me.gpRefOutp2.Controls.Add(Me.rbRefOutp102)
        Me.gpRefOutp2.Controls.Add(Me.rbRefOutpDis2)
        Me.gpRefOutp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpRefOutp2.Location = New System.Drawing.Point(212, 6)
        Me.gpRefOutp2.Name = "gpRefOutp2"
        Me.gpRefOutp2.Size = New System.Drawing.Size(200, 86)
        Me.gpRefOutp2.TabIndex = 6
        Me.gpRefOutp2.TabStop = False
        Me.gpRefOutp2.Text = "Enable Reference Output 2"
        '
        'rbRefOutp1002
        '
        Me.rbRefOutp1002.AutoSize = True
        Me.rbRefOutp1002.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefOutp1002.Location = New System.Drawing.Point(109, 45)
        Me.rbRefOutp1002.Name = "rbRefOutp1002"
        Me.rbRefOutp1002.Size = New System.Drawing.Size(75, 19)
        Me.rbRefOutp1002.TabIndex = 3
        Me.rbRefOutp1002.TabStop = True
        Me.rbRefOutp1002.Text = "100 MHz"
        Me.rbRefOutp1002.UseVisualStyleBackColor = True
        '
        'rbRefOutp102
        '
        Me.rbRefOutp102.AutoSize = True
        Me.rbRefOutp102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefOutp102.Location = New System.Drawing.Point(109, 20)
        Me.rbRefOutp102.Name = "rbRefOutp102"
        Me.rbRefOutp102.Size = New System.Drawing.Size(68, 19)
        Me.rbRefOutp102.TabIndex = 2
        Me.rbRefOutp102.TabStop = True
        Me.rbRefOutp102.Text = "10 MHz"
        Me.rbRefOutp102.UseVisualStyleBackColor = True
        '
        'rbRefOutpDis2
        '
        Me.rbRefOutpDis2.AutoSize = True
        Me.rbRefOutpDis2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefOutpDis2.Location = New System.Drawing.Point(6, 20)
        Me.rbRefOutpDis2.Name = "rbRefOutpDis2"
        Me.rbRefOutpDis2.Size = New System.Drawing.Size(74, 19)
        Me.rbRefOutpDis2.TabIndex = 1
        Me.rbRefOutpDis2.TabStop = True
        Me.rbRefOutpDis2.Text = "Disabled"
        Me.rbRefOutpDis2.UseVisualStyleBackColor = True
        '
        'gpRefSel2
        '
        Me.gpRefSel2.Controls.Add(Me.rbRefSlave2)
        Me.gpRefSel2.Controls.Add(Me.rbRefExt2)
        Me.gpRefSel2.Controls.Add(Me.rbRefInt2)
        Me.gpRefSel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpRefSel2.Location = New System.Drawing.Point(494, 226)
        Me.gpRefSel2.Name = "gpRefSel2"
        Me.gpRefSel2.Size = New System.Drawing.Size(185, 108)
        Me.gpRefSel2.TabIndex = 5
        Me.gpRefSel2.TabStop = False
        Me.gpRefSel2.Text = "Select Reference 2"
        '
        'rbRefSlave2
        '
        Me.rbRefSlave2.AutoSize = True
        Me.rbRefSlave2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefSlave2.Location = New System.Drawing.Point(16, 72)
        Me.rbRefSlave2.Name = "rbRefSlave2"
        Me.rbRefSlave2.Size = New System.Drawing.Size(123, 19)
        Me.rbRefSlave2.TabIndex = 2
        Me.rbRefSlave2.TabStop = True
        Me.rbRefSlave2.Text = "External 100 MHz"
        Me.rbRefSlave2.UseVisualStyleBackColor = True
        '
        'rbRefExt2
        '
        Me.rbRefExt2.AutoSize = True
        Me.rbRefExt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefExt2.Location = New System.Drawing.Point(16, 47)
        Me.rbRefExt2.Name = "rbRefExt2"
        Me.rbRefExt2.Size = New System.Drawing.Size(70, 19)
        Me.rbRefExt2.TabIndex = 1
        Me.rbRefExt2.TabStop = True
        Me.rbRefExt2.Text = "External"
        Me.rbRefExt2.UseVisualStyleBackColor = True
        '
        'rbRefInt2
        '
        Me.rbRefInt2.AutoSize = True
        Me.rbRefInt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefInt2.Location = New System.Drawing.Point(16, 22)
        Me.rbRefInt2.Name = "rbRefInt2"
        Me.rbRefInt2.Size = New System.Drawing.Size(66, 19)
        Me.rbRefInt2.TabIndex = 0
        Me.rbRefInt2.TabStop = True
        Me.rbRefInt2.Text = "Internal"
        Me.rbRefInt2.UseVisualStyleBackColor = True
        '
        'panelRef2
        '
        Me.panelRef2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelRef2.Controls.Add(Me.btnRefLockCheck2)
        Me.panelRef2.Controls.Add(Me.ext_ref_2_locked_status_text)
        Me.panelRef2.Controls.Add(Me.ext_ref_2_locked_status)
        Me.panelRef2.Controls.Add(Me.extRefLabel2)
        Me.panelRef2.Controls.Add(Me.apfref2)
        Me.panelRef2.Location = New System.Drawing.Point(6, 226)
        Me.panelRef2.Name = "panelRef2"
        Me.panelRef2.Size = New System.Drawing.Size(480, 108)
        Me.panelRef2.TabIndex = 7
        '
        'btnRefLockCheck2
        '
        Me.btnRefLockCheck2.Location = New System.Drawing.Point(368, 75)
        Me.btnRefLockCheck2.Name = "btnRefLockCheck2"
        Me.btnRefLockCheck2.Size = New System.Drawing.Size(100, 23)
        Me.btnRefLockCheck2.TabIndex = 12
        Me.btnRefLockCheck2.Text = "Lock Check"
        Me.btnRefLockCheck2.UseVisualStyleBackColor = True
        Me.btnRefLockCheck2.Visible = False
        '
        'ext_ref_2_locked_status_text
        '
        Me.ext_ref_2_locked_status_text.AutoSize = True
        Me.ext_ref_2_locked_status_text.Dock = System.Windows.Forms.DockStyle.Right
        Me.ext_ref_2_locked_status_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ext_ref_2_locked_status_text.Location = New System.Drawing.Point(405, 0)
        Me.ext_ref_2_locked_status_text.Name = "ext_ref_2_locked_status_text"
        Me.ext_ref_2_locked_status_text.Padding = New System.Windows.Forms.Padding(5)
        Me.ext_ref_2_locked_status_text.Size = New System.Drawing.Size(73, 23)
        Me.ext_ref_2_locked_status_text.TabIndex = 11
        Me.ext_ref_2_locked_status_text.Text = "Not Locked"
        '
        'ext_ref_2_locked_status
        '
        Me.ext_ref_2_locked_status.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ext_ref_2_locked_status.Image = CType(resources.GetObject("ext_ref_2_locked_status.Image"), System.Drawing.Image)
        Me.ext_ref_2_locked_status.Location = New System.Drawing.Point(433, 25)
        Me.ext_ref_2_locked_status.Name = "ext_ref_2_locked_status"
        Me.ext_ref_2_locked_status.Size = New System.Drawing.Size(34, 25)
        Me.ext_ref_2_locked_status.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ext_ref_2_locked_status.TabIndex = 7
        Me.ext_ref_2_locked_status.TabStop = False
        '
        'extRefLabel2
        '
        Me.extRefLabel2.AutoSize = True
        Me.extRefLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.extRefLabel2.Location = New System.Drawing.Point(3, 0)
        Me.extRefLabel2.Name = "extRefLabel2"
        Me.extRefLabel2.Size = New System.Drawing.Size(107, 13)
        Me.extRefLabel2.TabIndex = 6
        Me.extRefLabel2.Text = "External Reference 2"
        '
        'apfref2
        '
        Me.apfref2.DigitsFrac = 6
        Me.apfref2.DigitsInt = 4
        Me.apfref2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apfref2.Location = New System.Drawing.Point(6, 16)
        Me.apfref2.MaxVal = 1000.0R
        Me.apfref2.MinStep = 0.0R
        Me.apfref2.MinVal = 0.0R
        Me.apfref2.Name = "apfref2"
        Me.apfref2.ShowUnit = True
        Me.apfref2.Size = New System.Drawing.Size(325, 82)
        Me.apfref2.TabIndex = 5
        Me.apfref2.UnitLabel = "MHz"
        '
        'panelRef
        '
        Me.panelRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelRef.Controls.Add(Me.ext_ref_locked_status_text)
        Me.panelRef.Controls.Add(Me.ext_ref_locked_status)
        Me.panelRef.Controls.Add(Me.extRefLabel)
        Me.panelRef.Controls.Add(Me.btnRefLockCheck)
        Me.panelRef.Controls.Add(Me.apfref1)
        Me.panelRef.Location = New System.Drawing.Point(6, 98)
        Me.panelRef.Name = "panelRef"
        Me.panelRef.Size = New System.Drawing.Size(480, 108)
        Me.panelRef.TabIndex = 6
        '
        'ext_ref_locked_status_text
        '
        Me.ext_ref_locked_status_text.AutoSize = True
        Me.ext_ref_locked_status_text.Dock = System.Windows.Forms.DockStyle.Right
        Me.ext_ref_locked_status_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ext_ref_locked_status_text.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ext_ref_locked_status_text.Location = New System.Drawing.Point(405, 0)
        Me.ext_ref_locked_status_text.Name = "ext_ref_locked_status_text"
        Me.ext_ref_locked_status_text.Padding = New System.Windows.Forms.Padding(5)
        Me.ext_ref_locked_status_text.Size = New System.Drawing.Size(73, 23)
        Me.ext_ref_locked_status_text.TabIndex = 10
        Me.ext_ref_locked_status_text.Text = "Not Locked"
        '
        'ext_ref_locked_status
        '
        Me.ext_ref_locked_status.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ext_ref_locked_status.Image = CType(resources.GetObject("ext_ref_locked_status.Image"), System.Drawing.Image)
        Me.ext_ref_locked_status.Location = New System.Drawing.Point(434, 24)
        Me.ext_ref_locked_status.Name = "ext_ref_locked_status"
        Me.ext_ref_locked_status.Size = New System.Drawing.Size(34, 25)
        Me.ext_ref_locked_status.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ext_ref_locked_status.TabIndex = 7
        Me.ext_ref_locked_status.TabStop = False
        '
        'extRefLabel
        '
        Me.extRefLabel.AutoSize = True
        Me.extRefLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.extRefLabel.Location = New System.Drawing.Point(3, 0)
        Me.extRefLabel.Name = "extRefLabel"
        Me.extRefLabel.Size = New System.Drawing.Size(98, 13)
        Me.extRefLabel.TabIndex = 6
        Me.extRefLabel.Text = "External Reference"
        '
        'btnRefLockCheck
        '
        Me.btnRefLockCheck.Location = New System.Drawing.Point(368, 74)
        Me.btnRefLockCheck.Name = "btnRefLockCheck"
        Me.btnRefLockCheck.Size = New System.Drawing.Size(100, 23)
        Me.btnRefLockCheck.TabIndex = 8
        Me.btnRefLockCheck.Text = "Lock Check"
        Me.btnRefLockCheck.UseVisualStyleBackColor = True
        Me.btnRefLockCheck.Visible = False
        '
        'apfref1
        '
        Me.apfref1.DigitsFrac = 6
        Me.apfref1.DigitsInt = 4
        Me.apfref1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apfref1.Location = New System.Drawing.Point(6, 16)
        Me.apfref1.MaxVal = 3000.0R
        Me.apfref1.MinStep = 0.0R
        Me.apfref1.MinVal = 0.000001R
        Me.apfref1.Name = "apfref1"
        Me.apfref1.ShowUnit = True
        Me.apfref1.Size = New System.Drawing.Size(325, 82)
        Me.apfref1.TabIndex = 5
        Me.apfref1.UnitLabel = "MHz"
        '
        'gpRefOutp
        '
        Me.gpRefOutp.Controls.Add(Me.rbRefOutp1GHz)
        Me.gpRefOutp.Controls.Add(Me.rbRefOutp100)
        Me.gpRefOutp.Controls.Add(Me.rbRefOutp10)
        Me.gpRefOutp.Controls.Add(Me.rbRefOutpDis)
        Me.gpRefOutp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpRefOutp.Location = New System.Drawing.Point(6, 6)
        Me.gpRefOutp.Name = "gpRefOutp"
        Me.gpRefOutp.Size = New System.Drawing.Size(200, 86)
        Me.gpRefOutp.TabIndex = 5
        Me.gpRefOutp.TabStop = False
        Me.gpRefOutp.Text = "Enable Reference Output"
        '
        'rbRefOutp1GHz
        '
        Me.rbRefOutp1GHz.AutoSize = True
        Me.rbRefOutp1GHz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefOutp1GHz.Location = New System.Drawing.Point(109, 61)
        Me.rbRefOutp1GHz.Name = "rbRefOutp1GHz"
        Me.rbRefOutp1GHz.Size = New System.Drawing.Size(59, 19)
        Me.rbRefOutp1GHz.TabIndex = 4
        Me.rbRefOutp1GHz.Text = "1 GHz"
        Me.rbRefOutp1GHz.UseVisualStyleBackColor = True
        '
        'rbRefOutp100
        '
        Me.rbRefOutp100.AutoSize = True
        Me.rbRefOutp100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefOutp100.Location = New System.Drawing.Point(109, 39)
        Me.rbRefOutp100.Name = "rbRefOutp100"
        Me.rbRefOutp100.Size = New System.Drawing.Size(75, 19)
        Me.rbRefOutp100.TabIndex = 3
        Me.rbRefOutp100.Text = "100 MHz"
        Me.rbRefOutp100.UseVisualStyleBackColor = True
        '
        'rbRefOutp10
        '
        Me.rbRefOutp10.AutoSize = True
        Me.rbRefOutp10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefOutp10.Location = New System.Drawing.Point(109, 16)
        Me.rbRefOutp10.Name = "rbRefOutp10"
        Me.rbRefOutp10.Size = New System.Drawing.Size(68, 19)
        Me.rbRefOutp10.TabIndex = 2
        Me.rbRefOutp10.Text = "10 MHz"
        Me.rbRefOutp10.UseVisualStyleBackColor = True
        '
        'rbRefOutpDis
        '
        Me.rbRefOutpDis.AutoSize = True
        Me.rbRefOutpDis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefOutpDis.Location = New System.Drawing.Point(6, 16)
        Me.rbRefOutpDis.Name = "rbRefOutpDis"
        Me.rbRefOutpDis.Size = New System.Drawing.Size(74, 19)
        Me.rbRefOutpDis.TabIndex = 1
        Me.rbRefOutpDis.TabStop = True
        Me.rbRefOutpDis.Text = "Disabled"
        Me.rbRefOutpDis.UseVisualStyleBackColor = True
        '
        'gpRefSel
        '
        Me.gpRefSel.Controls.Add(Me.cb_clock_in)
        Me.gpRefSel.Controls.Add(Me.rbRefExt)
        Me.gpRefSel.Controls.Add(Me.rbRefInt)
        Me.gpRefSel.Controls.Add(Me.rbRefSlave)
        Me.gpRefSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpRefSel.Location = New System.Drawing.Point(494, 91)
        Me.gpRefSel.Name = "gpRefSel"
        Me.gpRefSel.Size = New System.Drawing.Size(185, 115)
        Me.gpRefSel.TabIndex = 4
        Me.gpRefSel.TabStop = False
        Me.gpRefSel.Text = "Select Reference"
        '
        'cb_clock_in
        '
        Me.cb_clock_in.AutoSize = True
        Me.cb_clock_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_clock_in.Location = New System.Drawing.Point(16, 88)
        Me.cb_clock_in.Name = "cb_clock_in"
        Me.cb_clock_in.Size = New System.Drawing.Size(59, 17)
        Me.cb_clock_in.TabIndex = 11
        Me.cb_clock_in.TabStop = True
        Me.cb_clock_in.Text = "CLK IN"
        Me.cb_clock_in.UseVisualStyleBackColor = True
        '
        'rbRefExt
        '
        Me.rbRefExt.AutoSize = True
        Me.rbRefExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefExt.Location = New System.Drawing.Point(16, 40)
        Me.rbRefExt.Name = "rbRefExt"
        Me.rbRefExt.Size = New System.Drawing.Size(70, 19)
        Me.rbRefExt.TabIndex = 1
        Me.rbRefExt.TabStop = True
        Me.rbRefExt.Text = "External"
        Me.rbRefExt.UseVisualStyleBackColor = True
        '
        'rbRefInt
        '
        Me.rbRefInt.AutoSize = True
        Me.rbRefInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefInt.Location = New System.Drawing.Point(16, 17)
        Me.rbRefInt.Name = "rbRefInt"
        Me.rbRefInt.Size = New System.Drawing.Size(66, 19)
        Me.rbRefInt.TabIndex = 0
        Me.rbRefInt.TabStop = True
        Me.rbRefInt.Text = "Internal"
        Me.rbRefInt.UseVisualStyleBackColor = True
        '
        'rbRefSlave
        '
        Me.rbRefSlave.AutoSize = True
        Me.rbRefSlave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRefSlave.Location = New System.Drawing.Point(16, 63)
        Me.rbRefSlave.Name = "rbRefSlave"
        Me.rbRefSlave.Size = New System.Drawing.Size(123, 19)
        Me.rbRefSlave.TabIndex = 2
        Me.rbRefSlave.TabStop = True
        Me.rbRefSlave.Text = "External 100 MHz"
        Me.rbRefSlave.UseVisualStyleBackColor = True
        '
    End Sub

End Class
