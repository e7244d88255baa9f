Partial Class ElbeNo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Off Time"
        '
        'lblstime_unit
        '
        Me.lblstime_unit.AutoSize = True
        Me.lblstime_unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblstime_unit.Location = New System.Drawing.Point(492, 151)
        Me.lblstime_unit.Name = "lblstime_unit"
        Me.lblstime_unit.Size = New System.Drawing.Size(20, 13)
        Me.lblstime_unit.TabIndex = 76
        Me.lblstime_unit.Text = "ms"
        '
        'lblsstep_unit
        '
        Me.lblsstep_unit.AutoSize = True
        Me.lblsstep_unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblsstep_unit.Location = New System.Drawing.Point(480, 124)
        Me.lblsstep_unit.Name = "lblsstep_unit"
        Me.lblsstep_unit.Size = New System.Drawing.Size(54, 13)
        Me.lblsstep_unit.TabIndex = 75
        Me.lblsstep_unit.Text = "over span"
        '
        'btnsweep
        '
        Me.btnsweep.BackColor = System.Drawing.Color.OrangeRed
        Me.btnsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsweep.Location = New System.Drawing.Point(6, 234)
        Me.btnsweep.Name = "btnsweep"
        Me.btnsweep.Size = New System.Drawing.Size(128, 65)
        Me.btnsweep.TabIndex = 7
        Me.btnsweep.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnsweep, "Start/Stop Frequency Sweep.")
        Me.btnsweep.UseVisualStyleBackColor = False
        '
        'lblstepfsweep
        '
        Me.lblstepfsweep.AutoSize = True
        Me.lblstepfsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstepfsweep.Location = New System.Drawing.Point(377, 124)
        Me.lblstepfsweep.Name = "lblstepfsweep"
        Me.lblstepfsweep.Size = New System.Drawing.Size(36, 13)
        Me.lblstepfsweep.TabIndex = 29
        Me.lblstepfsweep.Text = "Points"
        '
        'lbltimesweep
        '
        Me.lbltimesweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbltimesweep.Location = New System.Drawing.Point(354, 148)
        Me.lbltimesweep.Name = "lbltimesweep"
        Me.lbltimesweep.Size = New System.Drawing.Size(59, 26)
        Me.lbltimesweep.TabIndex = 72
        Me.lbltimesweep.Text = "Dwell Time"
        '
        'lblstopfsweep
        '
        Me.lblstopfsweep.AutoSize = True
        Me.lblstopfsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstopfsweep.Location = New System.Drawing.Point(6, 102)
        Me.lblstopfsweep.Name = "lblstopfsweep"
        Me.lblstopfsweep.Size = New System.Drawing.Size(82, 13)
        Me.lblstopfsweep.TabIndex = 30
        Me.lblstopfsweep.Text = "Stop Frequency"
        '
        'gbrepetitionmode
        '
        Me.gbrepetitionmode.Controls.Add(Me.FrSwRep)
        Me.gbrepetitionmode.Controls.Add(Me.FrSwInf)
        Me.gbrepetitionmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbrepetitionmode.Location = New System.Drawing.Point(378, 63)
        Me.gbrepetitionmode.Name = "gbrepetitionmode"
        Me.gbrepetitionmode.Size = New System.Drawing.Size(275, 44)
        Me.gbrepetitionmode.TabIndex = 6
        Me.gbrepetitionmode.TabStop = False
        Me.gbrepetitionmode.Text = "Repetitions"
        '
        'FrSwRep
        '
        Me.FrSwRep.Location = New System.Drawing.Point(7, 17)
        Me.FrSwRep.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.FrSwRep.Name = "FrSwRep"
        Me.FrSwRep.Size = New System.Drawing.Size(46, 20)
        Me.FrSwRep.TabIndex = 105
        Me.FrSwRep.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FrSwInf
        '
        Me.FrSwInf.AutoSize = True
        Me.FrSwInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FrSwInf.Location = New System.Drawing.Point(59, 20)
        Me.FrSwInf.Name = "FrSwInf"
        Me.FrSwInf.Size = New System.Drawing.Size(57, 17)
        Me.FrSwInf.TabIndex = 104
        Me.FrSwInf.Text = "Infinite"
        Me.FrSwInf.UseVisualStyleBackColor = True
        '
        'lblstartfsweep
        '
        Me.lblstartfsweep.AutoSize = True
        Me.lblstartfsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstartfsweep.Location = New System.Drawing.Point(6, 3)
        Me.lblstartfsweep.Name = "lblstartfsweep"
        Me.lblstartfsweep.Size = New System.Drawing.Size(82, 13)
        Me.lblstartfsweep.TabIndex = 64
        Me.lblstartfsweep.Text = "Start Frequency"
        '
        'gbsweepmode
        '
        Me.gbsweepmode.Controls.Add(Me.FrSwRand)
        Me.gbsweepmode.Controls.Add(Me.rblog)
        Me.gbsweepmode.Controls.Add(Me.rblinear)
        Me.gbsweepmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbsweepmode.Location = New System.Drawing.Point(378, 19)
        Me.gbsweepmode.Name = "gbsweepmode"
        Me.gbsweepmode.Size = New System.Drawing.Size(275, 38)
        Me.gbsweepmode.TabIndex = 5
        Me.gbsweepmode.TabStop = False
        Me.gbsweepmode.Text = "Sweep Mode"
        '
        'FrSwRand
        '
        Me.FrSwRand.AutoSize = True
        Me.FrSwRand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FrSwRand.Location = New System.Drawing.Point(165, 13)
        Me.FrSwRand.Name = "FrSwRand"
        Me.FrSwRand.Size = New System.Drawing.Size(66, 17)
        Me.FrSwRand.TabIndex = 105
        Me.FrSwRand.Text = "Random"
        Me.FrSwRand.UseVisualStyleBackColor = True
        '
        'rblog
        '
        Me.rblog.AutoSize = True
        Me.rblog.Location = New System.Drawing.Point(83, 13)
        Me.rblog.Name = "rblog"
        Me.rblog.Size = New System.Drawing.Size(43, 17)
        Me.rblog.TabIndex = 10
        Me.rblog.TabStop = True
        Me.rblog.Text = "Log"
        Me.rblog.UseVisualStyleBackColor = True
        '
        'rblinear
        '
        Me.rblinear.AutoSize = True
        Me.rblinear.Checked = True
        Me.rblinear.Location = New System.Drawing.Point(7, 13)
        Me.rblinear.Name = "rblinear"
        Me.rblinear.Size = New System.Drawing.Size(54, 17)
        Me.rblinear.TabIndex = 9
        Me.rblinear.TabStop = True
        Me.rblinear.Text = "Linear"
        Me.rblinear.UseVisualStyleBackColor = True
        '
        'tbpsweep
        '
        Me.tbpsweep.Controls.Add(Me.PwSwOfTi)
        Me.tbpsweep.Controls.Add(Me.PwSwDwTi)
        Me.tbpsweep.Controls.Add(Me.PwSwPo)
        Me.tbpsweep.Controls.Add(Me.PowSweepBlanCb)
        Me.tbpsweep.Controls.Add(Me.apPowStop)
        Me.tbpsweep.Controls.Add(Me.apPowStar)
        Me.tbpsweep.Controls.Add(Me.gbAlcSwePow)
        Me.tbpsweep.Controls.Add(Me.btnRFOnOff2)
        Me.tbpsweep.Controls.Add(Me.cbSweDelAuto_tbPow)
        Me.tbpsweep.Controls.Add(Me.Label7)
        Me.tbpsweep.Controls.Add(Me.Label8)
        Me.tbpsweep.Controls.Add(Me.lblpt_unit)
        Me.tbpsweep.Controls.Add(Me.btnpsweep)
        Me.tbpsweep.Controls.Add(Me.lblpstep)
        Me.tbpsweep.Controls.Add(Me.lblpt)
        Me.tbpsweep.Controls.Add(Me.lblpstop)
        Me.tbpsweep.Controls.Add(Me.gbprepetitionmode)
        Me.tbpsweep.Controls.Add(Me.gbpsweepmode)
        Me.tbpsweep.Controls.Add(Me.lblpstart)
        Me.tbpsweep.Location = New System.Drawing.Point(4, 25)
        Me.tbpsweep.Name = "tbpsweep"
        Me.tbpsweep.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpsweep.Size = New System.Drawing.Size(985, 342)
        Me.tbpsweep.TabIndex = 1
        Me.tbpsweep.Text = "POWER SWEEP"
        Me.tbpsweep.UseVisualStyleBackColor = True
        '
        'PwSwOfTi
        '
        Me.PwSwOfTi.DecimalPlaces = 3
        Me.PwSwOfTi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PwSwOfTi.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.PwSwOfTi.Location = New System.Drawing.Point(422, 184)
        Me.PwSwOfTi.Maximum = New Decimal(New Integer() {21000, 0, 0, 0})
        Me.PwSwOfTi.Name = "PwSwOfTi"
        Me.PwSwOfTi.Size = New System.Drawing.Size(67, 20)
        Me.PwSwOfTi.TabIndex = 124
        Me.PwSwOfTi.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'PwSwDwTi
        '
        Me.PwSwDwTi.DecimalPlaces = 3
        Me.PwSwDwTi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PwSwDwTi.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.PwSwDwTi.Location = New System.Drawing.Point(422, 158)
        Me.PwSwDwTi.Maximum = New Decimal(New Integer() {21000, 0, 0, 0})
        Me.PwSwDwTi.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.PwSwDwTi.Name = "PwSwDwTi"
        Me.PwSwDwTi.Size = New System.Drawing.Size(67, 20)
        Me.PwSwDwTi.TabIndex = 123
        Me.PwSwDwTi.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'PwSwPo
        '
        Me.PwSwPo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PwSwPo.Location = New System.Drawing.Point(422, 130)
        Me.PwSwPo.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.PwSwPo.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PwSwPo.Name = "PwSwPo"
        Me.PwSwPo.Size = New System.Drawing.Size(49, 20)
        Me.PwSwPo.TabIndex = 121
        Me.PwSwPo.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'PowSweepBlanCb
        '
        Me.PowSweepBlanCb.AutoSize = True
        Me.PowSweepBlanCb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowSweepBlanCb.Location = New System.Drawing.Point(385, 213)
        Me.PowSweepBlanCb.Name = "PowSweepBlanCb"
        Me.PowSweepBlanCb.Size = New System.Drawing.Size(123, 17)
        Me.PowSweepBlanCb.TabIndex = 122
        Me.PowSweepBlanCb.Text = "RF blank until trigger"
        Me.PowSweepBlanCb.UseVisualStyleBackColor = True
        '
        'apPowStop
        '
        Me.apPowStop.DigitsFrac = 1
        Me.apPowStop.DigitsInt = 3
        Me.apPowStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apPowStop.Location = New System.Drawing.Point(9, 122)
        Me.apPowStop.MaxVal = 1.0R
        Me.apPowStop.MinStep = 0.0R
        Me.apPowStop.MinVal = 0.0R
        Me.apPowStop.Name = "apPowStop"
        Me.apPowStop.ShowUnit = True
        Me.apPowStop.Size = New System.Drawing.Size(184, 82)
        Me.apPowStop.TabIndex = 119
        Me.apPowStop.UnitLabel = "dBm"
        Me.apPowStop.UseSign = True
        '
        'apPowStar
        '
        Me.apPowStar.DigitsFrac = 1
        Me.apPowStar.DigitsInt = 3
        Me.apPowStar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apPowStar.Location = New System.Drawing.Point(9, 18)
        Me.apPowStar.MaxVal = 1.0R
        Me.apPowStar.MinStep = 0.0R
        Me.apPowStar.MinVal = 0.0R
        Me.apPowStar.Name = "apPowStar"
        Me.apPowStar.ShowUnit = True
        Me.apPowStar.Size = New System.Drawing.Size(184, 82)
        Me.apPowStar.TabIndex = 118
        Me.apPowStar.UnitLabel = "dBm"
        Me.apPowStar.UseSign = True
        '
        'gbAlcSwePow
        '
        Me.gbAlcSwePow.Controls.Add(Me.rbAlcHold_SwePow)
        Me.gbAlcSwePow.Controls.Add(Me.rbAlcOn_SwePow)
        Me.gbAlcSwePow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbAlcSwePow.Location = New System.Drawing.Point(568, 117)
        Me.gbAlcSwePow.Name = "gbAlcSwePow"
        Me.gbAlcSwePow.Size = New System.Drawing.Size(82, 87)
        Me.gbAlcSwePow.TabIndex = 114
        Me.gbAlcSwePow.TabStop = False
        Me.gbAlcSwePow.Text = "ALC Mode"
        '
        'rbAlcHold_SwePow
        '
        Me.rbAlcHold_SwePow.AutoSize = True
        Me.rbAlcHold_SwePow.Checked = True
        Me.rbAlcHold_SwePow.Location = New System.Drawing.Point(6, 57)
        Me.rbAlcHold_SwePow.Name = "rbAlcHold_SwePow"
        Me.rbAlcHold_SwePow.Size = New System.Drawing.Size(47, 17)
        Me.rbAlcHold_SwePow.TabIndex = 1
        Me.rbAlcHold_SwePow.TabStop = True
        Me.rbAlcHold_SwePow.Text = "Hold"
        Me.rbAlcHold_SwePow.UseVisualStyleBackColor = True
        '
        'rbAlcOn_SwePow
        '
        Me.rbAlcOn_SwePow.AutoSize = True
        Me.rbAlcOn_SwePow.Location = New System.Drawing.Point(6, 34)
        Me.rbAlcOn_SwePow.Name = "rbAlcOn_SwePow"
        Me.rbAlcOn_SwePow.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOn_SwePow.TabIndex = 0
        Me.rbAlcOn_SwePow.Text = "On"
        Me.rbAlcOn_SwePow.UseVisualStyleBackColor = True
        '
        'btnRFOnOff2
        '
        Me.btnRFOnOff2.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff2.Location = New System.Drawing.Point(516, 234)
        Me.btnRFOnOff2.Name = "btnRFOnOff2"
        Me.btnRFOnOff2.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff2.TabIndex = 98
        Me.btnRFOnOff2.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff2, "Turns RF ON/OFF.")
        Me.btnRFOnOff2.UseVisualStyleBackColor = False
        '
        'cbSweDelAuto_tbPow
        '
        Me.cbSweDelAuto_tbPow.AutoSize = True
        Me.cbSweDelAuto_tbPow.Checked = True
        Me.cbSweDelAuto_tbPow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSweDelAuto_tbPow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbSweDelAuto_tbPow.Location = New System.Drawing.Point(517, 189)
        Me.cbSweDelAuto_tbPow.Name = "cbSweDelAuto_tbPow"
        Me.cbSweDelAuto_tbPow.Size = New System.Drawing.Size(48, 17)
        Me.cbSweDelAuto_tbPow.TabIndex = 97
        Me.cbSweDelAuto_tbPow.Text = "Auto"
        Me.cbSweDelAuto_tbPow.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.Location = New System.Drawing.Point(492, 187)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 96
        Me.Label7.Text = "ms"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(348, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 26)
        Me.Label8.TabIndex = 95
        Me.Label8.Text = "Off Time"
        '
        'lblpt_unit
        '
        Me.lblpt_unit.AutoSize = True
        Me.lblpt_unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblpt_unit.Location = New System.Drawing.Point(492, 161)
        Me.lblpt_unit.Name = "lblpt_unit"
        Me.lblpt_unit.Size = New System.Drawing.Size(20, 13)
        Me.lblpt_unit.TabIndex = 91
        Me.lblpt_unit.Text = "ms"
        '
        'btnpsweep
        '
        Me.btnpsweep.BackColor = System.Drawing.Color.OrangeRed
        Me.btnpsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnpsweep.Location = New System.Drawing.Point(6, 234)
        Me.btnpsweep.Name = "btnpsweep"
        Me.btnpsweep.Size = New System.Drawing.Size(128, 65)
        Me.btnpsweep.TabIndex = 83
        Me.btnpsweep.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnpsweep, "Start/Stop Power Sweep.")
        Me.btnpsweep.UseVisualStyleBackColor = False
        '
        'lblpstep
        '
        Me.lblpstep.AutoSize = True
        Me.lblpstep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpstep.Location = New System.Drawing.Point(371, 134)
        Me.lblpstep.Name = "lblpstep"
        Me.lblpstep.Size = New System.Drawing.Size(36, 13)
        Me.lblpstep.TabIndex = 84
        Me.lblpstep.Text = "Points"
        '
        'lblpt
        '
        Me.lblpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblpt.Location = New System.Drawing.Point(348, 156)
        Me.lblpt.Name = "lblpt"
        Me.lblpt.Size = New System.Drawing.Size(68, 35)
        Me.lblpt.TabIndex = 87
        Me.lblpt.Text = "Dwell Time"
        '
        'lblpstop
        '
        Me.lblpstop.AutoSize = True
        Me.lblpstop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpstop.Location = New System.Drawing.Point(6, 103)
        Me.lblpstop.Name = "lblpstop"
        Me.lblpstop.Size = New System.Drawing.Size(62, 13)
        Me.lblpstop.TabIndex = 85
        Me.lblpstop.Text = "Stop Power"
        '
        'gbprepetitionmode
        '
        Me.gbprepetitionmode.Controls.Add(Me.PwSwRep)
        Me.gbprepetitionmode.Controls.Add(Me.PwSwInf)
        Me.gbprepetitionmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbprepetitionmode.Location = New System.Drawing.Point(378, 62)
        Me.gbprepetitionmode.Name = "gbprepetitionmode"
        Me.gbprepetitionmode.Size = New System.Drawing.Size(272, 44)
        Me.gbprepetitionmode.TabIndex = 82
        Me.gbprepetitionmode.TabStop = False
        Me.gbprepetitionmode.Text = "Repetitions"
        '
        'PwSwRep
        '
        Me.PwSwRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PwSwRep.Location = New System.Drawing.Point(7, 17)
        Me.PwSwRep.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.PwSwRep.Name = "PwSwRep"
        Me.PwSwRep.Size = New System.Drawing.Size(46, 20)
        Me.PwSwRep.TabIndex = 125
        Me.PwSwRep.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PwSwInf
        '
        Me.PwSwInf.AutoSize = True
        Me.PwSwInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PwSwInf.Location = New System.Drawing.Point(59, 20)
        Me.PwSwInf.Name = "PwSwInf"
        Me.PwSwInf.Size = New System.Drawing.Size(57, 17)
        Me.PwSwInf.TabIndex = 103
        Me.PwSwInf.Text = "Infinite"
        Me.PwSwInf.UseVisualStyleBackColor = True
        '
        'gbpsweepmode
        '
        Me.gbpsweepmode.Controls.Add(Me.rbplinear)
        Me.gbpsweepmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbpsweepmode.Location = New System.Drawing.Point(377, 18)
        Me.gbpsweepmode.Name = "gbpsweepmode"
        Me.gbpsweepmode.Size = New System.Drawing.Size(273, 38)
        Me.gbpsweepmode.TabIndex = 81
        Me.gbpsweepmode.TabStop = False
        Me.gbpsweepmode.Text = "Sweep Mode"
        '
        'rbplinear
        '
        Me.rbplinear.AutoSize = True
        Me.rbplinear.Checked = True
        Me.rbplinear.Location = New System.Drawing.Point(7, 13)
        Me.rbplinear.Name = "rbplinear"
        Me.rbplinear.Size = New System.Drawing.Size(54, 17)
        Me.rbplinear.TabIndex = 9
        Me.rbplinear.TabStop = True
        Me.rbplinear.Text = "Linear"
        Me.rbplinear.UseVisualStyleBackColor = True
        '
        'lblpstart
        '
        Me.lblpstart.AutoSize = True
        Me.lblpstart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpstart.Location = New System.Drawing.Point(6, 3)
        Me.lblpstart.Name = "lblpstart"
        Me.lblpstart.Size = New System.Drawing.Size(62, 13)
        Me.lblpstart.TabIndex = 86
        Me.lblpstart.Text = "Start Power"
        '
        'tblsweep
        '
        Me.tblsweep.Controls.Add(Me.GroupBox16)
        Me.tblsweep.Controls.Add(Me.ListSweepBlanCb)
        Me.tblsweep.Controls.Add(Me.gbAlcSweList)
        Me.tblsweep.Controls.Add(Me.btnListEditor)
        Me.tblsweep.Controls.Add(Me.btnRFOnOff3)
        Me.tblsweep.Controls.Add(Me.Label13)
        Me.tblsweep.Controls.Add(Me.Label12)
        Me.tblsweep.Controls.Add(Me.Label11)
        Me.tblsweep.Controls.Add(Me.TextBox5)
        Me.tblsweep.Controls.Add(Me.Label10)
        Me.tblsweep.Controls.Add(Me.TextBox1)
        Me.tblsweep.Controls.Add(Me.GroupBox7)
        Me.tblsweep.Controls.Add(Me.GroupBox6)
        Me.tblsweep.Controls.Add(Me.btnLsweepSend)
        Me.tblsweep.Controls.Add(Me.btnLsweep)
        Me.tblsweep.Location = New System.Drawing.Point(4, 25)
        Me.tblsweep.Name = "tblsweep"
        Me.tblsweep.Padding = New System.Windows.Forms.Padding(3)
        Me.tblsweep.Size = New System.Drawing.Size(985, 342)
        Me.tblsweep.TabIndex = 2
        Me.tblsweep.Text = "LIST SWEEP"
        Me.tblsweep.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.tbLSweepRep)
        Me.GroupBox16.Controls.Add(Me.cbLSweepRepInf)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox16.Location = New System.Drawing.Point(9, 116)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(205, 44)
        Me.GroupBox16.TabIndex = 118
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Repetitions"
        '
        'tbLSweepRep
        '
        Me.tbLSweepRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLSweepRep.Location = New System.Drawing.Point(7, 17)
        Me.tbLSweepRep.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.tbLSweepRep.Name = "tbLSweepRep"
        Me.tbLSweepRep.Size = New System.Drawing.Size(46, 20)
        Me.tbLSweepRep.TabIndex = 125
        Me.tbLSweepRep.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbLSweepRepInf
        '
        Me.cbLSweepRepInf.AutoSize = True
        Me.cbLSweepRepInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbLSweepRepInf.Location = New System.Drawing.Point(84, 18)
        Me.cbLSweepRepInf.Name = "cbLSweepRepInf"
        Me.cbLSweepRepInf.Size = New System.Drawing.Size(57, 17)
        Me.cbLSweepRepInf.TabIndex = 103
        Me.cbLSweepRepInf.Text = "Infinite"
        Me.cbLSweepRepInf.UseVisualStyleBackColor = True
        '
        'ListSweepBlanCb
        '
        Me.ListSweepBlanCb.AutoSize = True
        Me.ListSweepBlanCb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSweepBlanCb.Location = New System.Drawing.Point(324, 174)
        Me.ListSweepBlanCb.Name = "ListSweepBlanCb"
        Me.ListSweepBlanCb.Size = New System.Drawing.Size(123, 17)
        Me.ListSweepBlanCb.TabIndex = 117
        Me.ListSweepBlanCb.Text = "RF blank until trigger"
        Me.ListSweepBlanCb.UseVisualStyleBackColor = True
        '
        'gbAlcSweList
        '
        Me.gbAlcSweList.Controls.Add(Me.rbAlcHold_SweList)
        Me.gbAlcSweList.Controls.Add(Me.rbAlcOn_SweList)
        Me.gbAlcSweList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbAlcSweList.Location = New System.Drawing.Point(521, 118)
        Me.gbAlcSweList.Name = "gbAlcSweList"
        Me.gbAlcSweList.Size = New System.Drawing.Size(94, 84)
        Me.gbAlcSweList.TabIndex = 112
        Me.gbAlcSweList.TabStop = False
        Me.gbAlcSweList.Text = "ALC Mode"
        '
        'rbAlcHold_SweList
        '
        Me.rbAlcHold_SweList.AutoSize = True
        Me.rbAlcHold_SweList.Checked = True
        Me.rbAlcHold_SweList.Location = New System.Drawing.Point(10, 54)
        Me.rbAlcHold_SweList.Name = "rbAlcHold_SweList"
        Me.rbAlcHold_SweList.Size = New System.Drawing.Size(47, 17)
        Me.rbAlcHold_SweList.TabIndex = 1
        Me.rbAlcHold_SweList.TabStop = True
        Me.rbAlcHold_SweList.Text = "Hold"
        Me.rbAlcHold_SweList.UseVisualStyleBackColor = True
        '
        'rbAlcOn_SweList
        '
        Me.rbAlcOn_SweList.AutoSize = True
        Me.rbAlcOn_SweList.Location = New System.Drawing.Point(10, 31)
        Me.rbAlcOn_SweList.Name = "rbAlcOn_SweList"
        Me.rbAlcOn_SweList.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOn_SweList.TabIndex = 0
        Me.rbAlcOn_SweList.Text = "On"
        Me.rbAlcOn_SweList.UseVisualStyleBackColor = True
        '
        'btnListEditor
        '
        Me.btnListEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnListEditor.Location = New System.Drawing.Point(324, 76)
        Me.btnListEditor.Name = "btnListEditor"
        Me.btnListEditor.Size = New System.Drawing.Size(128, 29)
        Me.btnListEditor.TabIndex = 111
        Me.btnListEditor.Text = "List Memory"
        Me.ToolTip1.SetToolTip(Me.btnListEditor, "Edit a list.")
        Me.btnListEditor.UseVisualStyleBackColor = True
        '
        'btnRFOnOff3
        '
        Me.btnRFOnOff3.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff3.Location = New System.Drawing.Point(491, 237)
        Me.btnRFOnOff3.Name = "btnRFOnOff3"
        Me.btnRFOnOff3.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff3.TabIndex = 109
        Me.btnRFOnOff3.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff3, "Turns RF ON/OFF.")
        Me.btnRFOnOff3.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(143, 147)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(175, 13)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "ms (If no off time entry in current list)"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(143, 119)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(187, 13)
        Me.Label12.TabIndex = 107
        Me.Label12.Text = "ms (If no dwell time entry in current list)"
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 119)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 104
        Me.Label11.Text = "Dwell Time"
        Me.Label11.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(84, 114)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(53, 20)
        Me.TextBox5.TabIndex = 103
        Me.TextBox5.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(18, 147)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = "Off Time"
        Me.Label10.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(84, 142)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(53, 20)
        Me.TextBox1.TabIndex = 100
        Me.TextBox1.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cbPowModeList)
        Me.GroupBox7.Controls.Add(Me.cbFreqModeList)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 11)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(120, 97)
        Me.GroupBox7.TabIndex = 99
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Swept Parameter"
        '
        'cbPowModeList
        '
        Me.cbPowModeList.AutoSize = True
        Me.cbPowModeList.Checked = True
        Me.cbPowModeList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPowModeList.Location = New System.Drawing.Point(6, 54)
        Me.cbPowModeList.Name = "cbPowModeList"
        Me.cbPowModeList.Size = New System.Drawing.Size(56, 17)
        Me.cbPowModeList.TabIndex = 1
        Me.cbPowModeList.Text = "Power"
        Me.cbPowModeList.UseVisualStyleBackColor = True
        '
        'cbFreqModeList
        '
        Me.cbFreqModeList.AutoSize = True
        Me.cbFreqModeList.Checked = True
        Me.cbFreqModeList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFreqModeList.Location = New System.Drawing.Point(6, 31)
        Me.cbFreqModeList.Name = "cbFreqModeList"
        Me.cbFreqModeList.Size = New System.Drawing.Size(76, 17)
        Me.cbFreqModeList.TabIndex = 0
        Me.cbFreqModeList.Text = "Frequency"
        Me.cbFreqModeList.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rbLsweepRand)
        Me.GroupBox6.Controls.Add(Me.rbLsweepUp)
        Me.GroupBox6.Controls.Add(Me.rbLsweepDown)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox6.Location = New System.Drawing.Point(135, 11)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(119, 88)
        Me.GroupBox6.TabIndex = 86
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Indexing"
        '
        'rbLsweepRand
        '
        Me.rbLsweepRand.AutoSize = True
        Me.rbLsweepRand.Location = New System.Drawing.Point(6, 65)
        Me.rbLsweepRand.Name = "rbLsweepRand"
        Me.rbLsweepRand.Size = New System.Drawing.Size(65, 17)
        Me.rbLsweepRand.TabIndex = 87
        Me.rbLsweepRand.TabStop = True
        Me.rbLsweepRand.Text = "Random"
        Me.rbLsweepRand.UseVisualStyleBackColor = True
        '
        'rbLsweepUp
        '
        Me.rbLsweepUp.AutoSize = True
        Me.rbLsweepUp.Checked = True
        Me.rbLsweepUp.Location = New System.Drawing.Point(6, 19)
        Me.rbLsweepUp.Name = "rbLsweepUp"
        Me.rbLsweepUp.Size = New System.Drawing.Size(39, 17)
        Me.rbLsweepUp.TabIndex = 9
        Me.rbLsweepUp.TabStop = True
        Me.rbLsweepUp.Text = "Up"
        Me.rbLsweepUp.UseVisualStyleBackColor = True
        '
        'rbLsweepDown
        '
        Me.rbLsweepDown.AutoSize = True
        Me.rbLsweepDown.Location = New System.Drawing.Point(6, 42)
        Me.rbLsweepDown.Name = "rbLsweepDown"
        Me.rbLsweepDown.Size = New System.Drawing.Size(53, 17)
        Me.rbLsweepDown.TabIndex = 12
        Me.rbLsweepDown.TabStop = True
        Me.rbLsweepDown.Text = "Down"
        Me.rbLsweepDown.UseVisualStyleBackColor = True
        '
        'btnLsweepSend
        '
        Me.btnLsweepSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnLsweepSend.Location = New System.Drawing.Point(324, 41)
        Me.btnLsweepSend.Name = "btnLsweepSend"
        Me.btnLsweepSend.Size = New System.Drawing.Size(128, 29)
        Me.btnLsweepSend.TabIndex = 85
        Me.btnLsweepSend.Text = "Send List to RAM"
        Me.ToolTip1.SetToolTip(Me.btnLsweepSend, "Send a .csv list file to the device RAM.")
        Me.btnLsweepSend.UseVisualStyleBackColor = True
        '
        'btnLsweep
        '
        Me.btnLsweep.BackColor = System.Drawing.Color.OrangeRed
        Me.btnLsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLsweep.Location = New System.Drawing.Point(6, 234)
        Me.btnLsweep.Name = "btnLsweep"
        Me.btnLsweep.Size = New System.Drawing.Size(128, 65)
        Me.btnLsweep.TabIndex = 84
        Me.btnLsweep.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnLsweep, "Start/Stop Power Sweep.")
        Me.btnLsweep.UseVisualStyleBackColor = False
        '
        'tbSyncSweep
        '
        Me.tbSyncSweep.Controls.Add(Me.Label46)
        Me.tbSyncSweep.Controls.Add(Me.Label45)
        Me.tbSyncSweep.Controls.Add(Me.btnStartSyncSweep)
        Me.tbSyncSweep.Controls.Add(Me.btnSyncSweepSettings)
        Me.tbSyncSweep.Location = New System.Drawing.Point(4, 25)
        Me.tbSyncSweep.Name = "tbSyncSweep"
        Me.tbSyncSweep.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSyncSweep.Size = New System.Drawing.Size(985, 342)
        Me.tbSyncSweep.TabIndex = 3
        Me.tbSyncSweep.Text = "SYNC SWEEP"
        Me.tbSyncSweep.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(174, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(314, 31)
        Me.Label46.TabIndex = 91
        Me.Label46.Text = "Multi-Channel Systems"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(31, 236)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(220, 25)
        Me.Label45.TabIndex = 90
        Me.Label45.Text = "Synchronized Sweep:"
        '
        'btnStartSyncSweep
        '
        Me.btnStartSyncSweep.BackColor = System.Drawing.Color.OrangeRed
        Me.btnStartSyncSweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartSyncSweep.Location = New System.Drawing.Point(257, 216)
        Me.btnStartSyncSweep.Name = "btnStartSyncSweep"
        Me.btnStartSyncSweep.Size = New System.Drawing.Size(128, 65)
        Me.btnStartSyncSweep.TabIndex = 86
        Me.btnStartSyncSweep.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnStartSyncSweep, "Start/Stop Power Sweep.")
        Me.btnStartSyncSweep.UseVisualStyleBackColor = False
        '
        'btnSyncSweepSettings
        '
        Me.btnSyncSweepSettings.BackColor = System.Drawing.Color.Silver
        Me.btnSyncSweepSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSyncSweepSettings.Location = New System.Drawing.Point(503, 216)
        Me.btnSyncSweepSettings.Name = "btnSyncSweepSettings"
        Me.btnSyncSweepSettings.Size = New System.Drawing.Size(128, 65)
        Me.btnSyncSweepSettings.TabIndex = 85
        Me.btnSyncSweepSettings.Text = "Open Settings"
        Me.ToolTip1.SetToolTip(Me.btnSyncSweepSettings, "Start/Stop Power Sweep.")
        Me.btnSyncSweepSettings.UseVisualStyleBackColor = False
        '
        'tbMod
        '
        Me.tbMod.Controls.Add(Me.tabs_front)
        Me.tbMod.Location = New System.Drawing.Point(4, 25)
        Me.tbMod.Name = "tbMod"
        Me.tbMod.Size = New System.Drawing.Size(999, 377)
        Me.tbMod.TabIndex = 9
        Me.tbMod.Text = "MODULATION"
        Me.tbMod.UseVisualStyleBackColor = True
        '
        'tabs_front
        '
        Me.tabs_front.Controls.Add(Me.tbPulm)
        Me.tabs_front.Controls.Add(Me.tbAM)
        Me.tabs_front.Controls.Add(Me.tbFM)
        Me.tabs_front.Controls.Add(Me.tbPM)
        Me.tabs_front.Controls.Add(Me.tbCHIRP)
        Me.tabs_front.Controls.Add(Me.tbVOR)
        Me.tabs_front.Controls.Add(Me.tbILS)
        Me.tabs_front.Controls.Add(Me.tab_dme)
        Me.tabs_front.Location = New System.Drawing.Point(3, 3)
        Me.tabs_front.Name = "tabs_front"
        Me.tabs_front.SelectedIndex = 0
        Me.tabs_front.Size = New System.Drawing.Size(716, 334)
        Me.tabs_front.TabIndex = 0
        '
        'tbPulm
        '
        Me.tbPulm.Controls.Add(Me.cbPulmPolExt)
        Me.tbPulm.Controls.Add(Me.gbPulmOutpBlanking)
        Me.tbPulm.Controls.Add(Me.gbPulmAlcHold)
        Me.tbPulm.Controls.Add(Me.PulmTrainPanel)
        Me.tbPulm.Controls.Add(Me.PulmWidPanel)
        Me.tbPulm.Controls.Add(Me.PulmPerPanel)
        Me.tbPulm.Controls.Add(Me.PulseSelectorBox)
        Me.tbPulm.Controls.Add(Me.btnRFOnOff4)
        Me.tbPulm.Controls.Add(Me.gbextpulse)
        Me.tbPulm.Controls.Add(Me.btnmod)
        Me.tbPulm.Location = New System.Drawing.Point(4, 25)
        Me.tbPulm.Name = "tbPulm"
        Me.tbPulm.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPulm.Size = New System.Drawing.Size(708, 305)
        Me.tbPulm.TabIndex = 0
        Me.tbPulm.Text = "PULSE "
        Me.tbPulm.UseVisualStyleBackColor = True
        '
        'cbPulmPolExt
        '
        Me.cbPulmPolExt.AutoSize = True
        Me.cbPulmPolExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPulmPolExt.Location = New System.Drawing.Point(153, 73)
        Me.cbPulmPolExt.Name = "cbPulmPolExt"
        Me.cbPulmPolExt.Size = New System.Drawing.Size(124, 19)
        Me.cbPulmPolExt.TabIndex = 111
        Me.cbPulmPolExt.Text = "Inverse Polarity"
        Me.cbPulmPolExt.UseVisualStyleBackColor = True
        '
        'gbPulmOutpBlanking
        '
        Me.gbPulmOutpBlanking.AutoSize = True
        Me.gbPulmOutpBlanking.Controls.Add(Me.rbPulmOutpBlankingOff)
        Me.gbPulmOutpBlanking.Controls.Add(Me.rbPulmOutpBlankingOn)
        Me.gbPulmOutpBlanking.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbPulmOutpBlanking.Location = New System.Drawing.Point(236, 6)
        Me.gbPulmOutpBlanking.Name = "gbPulmOutpBlanking"
        Me.gbPulmOutpBlanking.Size = New System.Drawing.Size(73, 88)
        Me.gbPulmOutpBlanking.TabIndex = 130
        Me.gbPulmOutpBlanking.TabStop = False
        Me.gbPulmOutpBlanking.Text = "Blanking"
        '
        'rbPulmOutpBlankingOff
        '
        Me.rbPulmOutpBlankingOff.AutoSize = True
        Me.rbPulmOutpBlankingOff.Location = New System.Drawing.Point(6, 47)
        Me.rbPulmOutpBlankingOff.Name = "rbPulmOutpBlankingOff"
        Me.rbPulmOutpBlankingOff.Size = New System.Drawing.Size(39, 17)
        Me.rbPulmOutpBlankingOff.TabIndex = 1
        Me.rbPulmOutpBlankingOff.Text = "Off"
        Me.rbPulmOutpBlankingOff.UseVisualStyleBackColor = True
        '
        'rbPulmOutpBlankingOn
        '
        Me.rbPulmOutpBlankingOn.AutoSize = True
        Me.rbPulmOutpBlankingOn.Checked = True
        Me.rbPulmOutpBlankingOn.Location = New System.Drawing.Point(6, 26)
        Me.rbPulmOutpBlankingOn.Name = "rbPulmOutpBlankingOn"
        Me.rbPulmOutpBlankingOn.Size = New System.Drawing.Size(39, 17)
        Me.rbPulmOutpBlankingOn.TabIndex = 0
        Me.rbPulmOutpBlankingOn.TabStop = True
        Me.rbPulmOutpBlankingOn.Text = "On"
        Me.rbPulmOutpBlankingOn.UseVisualStyleBackColor = True
        '
        'gbPulmAlcHold
        '
        Me.gbPulmAlcHold.AutoSize = True
        Me.gbPulmAlcHold.Controls.Add(Me.rbPulmAlcHoldOff)
        Me.gbPulmAlcHold.Controls.Add(Me.rbPulmAlcHoldOn)
        Me.gbPulmAlcHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbPulmAlcHold.Location = New System.Drawing.Point(153, 6)
        Me.gbPulmAlcHold.Name = "gbPulmAlcHold"
        Me.gbPulmAlcHold.Size = New System.Drawing.Size(73, 79)
        Me.gbPulmAlcHold.TabIndex = 127
        Me.gbPulmAlcHold.TabStop = False
        Me.gbPulmAlcHold.Text = "ALC Hold"
        '
        'rbPulmAlcHoldOff
        '
        Me.rbPulmAlcHoldOff.AutoSize = True
        Me.rbPulmAlcHoldOff.Location = New System.Drawing.Point(6, 43)
        Me.rbPulmAlcHoldOff.Name = "rbPulmAlcHoldOff"
        Me.rbPulmAlcHoldOff.Size = New System.Drawing.Size(39, 17)
        Me.rbPulmAlcHoldOff.TabIndex = 1
        Me.rbPulmAlcHoldOff.Text = "Off"
        Me.rbPulmAlcHoldOff.UseVisualStyleBackColor = True
        '
        'rbPulmAlcHoldOn
        '
        Me.rbPulmAlcHoldOn.AutoSize = True
        Me.rbPulmAlcHoldOn.Checked = True
        Me.rbPulmAlcHoldOn.Location = New System.Drawing.Point(6, 24)
        Me.rbPulmAlcHoldOn.Name = "rbPulmAlcHoldOn"
        Me.rbPulmAlcHoldOn.Size = New System.Drawing.Size(39, 17)
        Me.rbPulmAlcHoldOn.TabIndex = 0
        Me.rbPulmAlcHoldOn.TabStop = True
        Me.rbPulmAlcHoldOn.Text = "On"
        Me.rbPulmAlcHoldOn.UseVisualStyleBackColor = True
        '
        'PulmTrainPanel
        '
        Me.PulmTrainPanel.Controls.Add(Me.btnPulmEditor)
        Me.PulmTrainPanel.Controls.Add(Me.PulmEditorLbl)
        Me.PulmTrainPanel.Location = New System.Drawing.Point(524, 6)
        Me.PulmTrainPanel.Name = "PulmTrainPanel"
        Me.PulmTrainPanel.Size = New System.Drawing.Size(158, 86)
        Me.PulmTrainPanel.TabIndex = 126
        '
        'btnPulmEditor
        '
        Me.btnPulmEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPulmEditor.Location = New System.Drawing.Point(28, 38)
        Me.btnPulmEditor.Name = "btnPulmEditor"
        Me.btnPulmEditor.Size = New System.Drawing.Size(105, 29)
        Me.btnPulmEditor.TabIndex = 119
        Me.btnPulmEditor.Text = "Editor"
        Me.btnPulmEditor.UseVisualStyleBackColor = True
        '
        'PulmEditorLbl
        '
        Me.PulmEditorLbl.AutoSize = True
        Me.PulmEditorLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PulmEditorLbl.Location = New System.Drawing.Point(9, 16)
        Me.PulmEditorLbl.Name = "PulmEditorLbl"
        Me.PulmEditorLbl.Size = New System.Drawing.Size(135, 16)
        Me.PulmEditorLbl.TabIndex = 120
        Me.PulmEditorLbl.Text = "Define Pulse Train"
        '
        'PulmWidPanel
        '
        Me.PulmWidPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PulmWidPanel.Controls.Add(Me.Appulsewidth1)
        Me.PulmWidPanel.Controls.Add(Me.TextBox10)
        Me.PulmWidPanel.Controls.Add(Me.Label25)
        Me.PulmWidPanel.Controls.Add(Me.TextBox11)
        Me.PulmWidPanel.Controls.Add(Me.lbl_milliseconds2)
        Me.PulmWidPanel.Controls.Add(Me.label_microseconds2)
        Me.PulmWidPanel.Controls.Add(Me.label_seconds2)
        Me.PulmWidPanel.Controls.Add(Me.label_nanoseconds2)
        Me.PulmWidPanel.Location = New System.Drawing.Point(356, 105)
        Me.PulmWidPanel.Name = "PulmWidPanel"
        Me.PulmWidPanel.Size = New System.Drawing.Size(338, 130)
        Me.PulmWidPanel.TabIndex = 125
        '
        'Appulsewidth1
        '
        Me.Appulsewidth1.BackColor = System.Drawing.Color.Transparent
        Me.Appulsewidth1.DigitGroup = True
        Me.Appulsewidth1.DigitsFrac = 6
        Me.Appulsewidth1.DigitsInt = 5
        Me.Appulsewidth1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Appulsewidth1.Location = New System.Drawing.Point(2, 34)
        Me.Appulsewidth1.MaxVal = 9999.9999R
        Me.Appulsewidth1.MinStep = 0.0R
        Me.Appulsewidth1.MinVal = 0.000001R
        Me.Appulsewidth1.Name = "Appulsewidth1"
        Me.Appulsewidth1.Size = New System.Drawing.Size(332, 82)
        Me.Appulsewidth1.TabIndex = 122
        Me.Appulsewidth1.UnitLabel = "ms"
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(307, 65)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(21, 20)
        Me.TextBox10.TabIndex = 134
        Me.TextBox10.Text = "0"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox10.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(1, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 13)
        Me.Label25.TabIndex = 121
        Me.Label25.Text = "Pulse Width"
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(279, 65)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(21, 20)
        Me.TextBox11.TabIndex = 133
        Me.TextBox11.Text = "0"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox11.Visible = False
        '
        'lbl_milliseconds2
        '
        Me.lbl_milliseconds2.AutoSize = True
        Me.lbl_milliseconds2.Location = New System.Drawing.Point(61, 20)
        Me.lbl_milliseconds2.Name = "lbl_milliseconds2"
        Me.lbl_milliseconds2.Size = New System.Drawing.Size(27, 16)
        Me.lbl_milliseconds2.TabIndex = 129
        Me.lbl_milliseconds2.Text = "ms"
        '
        'label_microseconds2
        '
        Me.label_microseconds2.AutoSize = True
        Me.label_microseconds2.Location = New System.Drawing.Point(162, 19)
        Me.label_microseconds2.Name = "label_microseconds2"
        Me.label_microseconds2.Size = New System.Drawing.Size(23, 16)
        Me.label_microseconds2.TabIndex = 130
        Me.label_microseconds2.Text = "μs"
        '
        'label_seconds2
        '
        Me.label_seconds2.AutoSize = True
        Me.label_seconds2.Location = New System.Drawing.Point(3, 20)
        Me.label_seconds2.Name = "label_seconds2"
        Me.label_seconds2.Size = New System.Drawing.Size(15, 16)
        Me.label_seconds2.TabIndex = 130
        Me.label_seconds2.Text = "s"
        '
        'label_nanoseconds2
        '
        Me.label_nanoseconds2.AutoSize = True
        Me.label_nanoseconds2.Location = New System.Drawing.Point(251, 20)
        Me.label_nanoseconds2.Name = "label_nanoseconds2"
        Me.label_nanoseconds2.Size = New System.Drawing.Size(23, 16)
        Me.label_nanoseconds2.TabIndex = 130
        Me.label_nanoseconds2.Text = "ns"
        '
        'PulmPerPanel
        '
        Me.PulmPerPanel.BackColor = System.Drawing.Color.Transparent
        Me.PulmPerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PulmPerPanel.Controls.Add(Me.appwPulmIntPer)
        Me.PulmPerPanel.Controls.Add(Me.TextBox7)
        Me.PulmPerPanel.Controls.Add(Me.TextBox6)
        Me.PulmPerPanel.Controls.Add(Me.label_microseconds)
        Me.PulmPerPanel.Controls.Add(Me.Label24)
        Me.PulmPerPanel.Controls.Add(Me.lbl_seconds)
        Me.PulmPerPanel.Controls.Add(Me.label_milliseconds)
        Me.PulmPerPanel.Controls.Add(Me.label_nanoseconds)
        Me.PulmPerPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PulmPerPanel.Location = New System.Drawing.Point(11, 106)
        Me.PulmPerPanel.Name = "PulmPerPanel"
        Me.PulmPerPanel.Size = New System.Drawing.Size(335, 130)
        Me.PulmPerPanel.TabIndex = 124
        '
        'appwPulmIntPer
        '
        Me.appwPulmIntPer.BackColor = System.Drawing.Color.Transparent
        Me.appwPulmIntPer.DigitGroup = True
        Me.appwPulmIntPer.DigitsFrac = 6
        Me.appwPulmIntPer.DigitsInt = 5
        Me.appwPulmIntPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.appwPulmIntPer.Location = New System.Drawing.Point(-1, 34)
        Me.appwPulmIntPer.MaxVal = 9999.9999R
        Me.appwPulmIntPer.MinStep = 0.0R
        Me.appwPulmIntPer.MinVal = 0.0001R
        Me.appwPulmIntPer.Name = "appwPulmIntPer"
        Me.appwPulmIntPer.Size = New System.Drawing.Size(332, 82)
        Me.appwPulmIntPer.TabIndex = 18
        Me.appwPulmIntPer.UnitLabel = "ms"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(304, 65)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(21, 20)
        Me.TextBox7.TabIndex = 132
        Me.TextBox7.Text = "0"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox7.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(276, 65)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(21, 20)
        Me.TextBox6.TabIndex = 131
        Me.TextBox6.Text = "0"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox6.Visible = False
        '
        'label_microseconds
        '
        Me.label_microseconds.AutoSize = True
        Me.label_microseconds.Location = New System.Drawing.Point(158, 20)
        Me.label_microseconds.Name = "label_microseconds"
        Me.label_microseconds.Size = New System.Drawing.Size(23, 16)
        Me.label_microseconds.TabIndex = 130
        Me.label_microseconds.Text = "μs"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(1, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 13)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Pulse Repetition Period"
        '
        'lbl_seconds
        '
        Me.lbl_seconds.AutoSize = True
        Me.lbl_seconds.Location = New System.Drawing.Point(1, 20)
        Me.lbl_seconds.Name = "lbl_seconds"
        Me.lbl_seconds.Size = New System.Drawing.Size(15, 16)
        Me.lbl_seconds.TabIndex = 129
        Me.lbl_seconds.Text = "s"
        '
        'label_milliseconds
        '
        Me.label_milliseconds.AutoSize = True
        Me.label_milliseconds.Location = New System.Drawing.Point(58, 20)
        Me.label_milliseconds.Name = "label_milliseconds"
        Me.label_milliseconds.Size = New System.Drawing.Size(27, 16)
        Me.label_milliseconds.TabIndex = 19
        Me.label_milliseconds.Text = "ms"
        '
        'label_nanoseconds
        '
        Me.label_nanoseconds.AutoSize = True
        Me.label_nanoseconds.Location = New System.Drawing.Point(248, 20)
        Me.label_nanoseconds.Name = "label_nanoseconds"
        Me.label_nanoseconds.Size = New System.Drawing.Size(23, 16)
        Me.label_nanoseconds.TabIndex = 130
        Me.label_nanoseconds.Text = "ns"
        '
        'PulseSelectorBox
        '
        Me.PulseSelectorBox.AutoSize = True
        Me.PulseSelectorBox.Controls.Add(Me.rbPSelectNonPer)
        Me.PulseSelectorBox.Controls.Add(Me.rbPSelectNorm)
        Me.PulseSelectorBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PulseSelectorBox.Location = New System.Drawing.Point(331, 6)
        Me.PulseSelectorBox.Name = "PulseSelectorBox"
        Me.PulseSelectorBox.Size = New System.Drawing.Size(153, 86)
        Me.PulseSelectorBox.TabIndex = 118
        Me.PulseSelectorBox.TabStop = False
        Me.PulseSelectorBox.Text = "Mode"
        '
        'rbPSelectNonPer
        '
        Me.rbPSelectNonPer.AutoSize = True
        Me.rbPSelectNonPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPSelectNonPer.Location = New System.Drawing.Point(6, 47)
        Me.rbPSelectNonPer.Name = "rbPSelectNonPer"
        Me.rbPSelectNonPer.Size = New System.Drawing.Size(93, 19)
        Me.rbPSelectNonPer.TabIndex = 1
        Me.rbPSelectNonPer.Text = "Pulse Trains"
        Me.rbPSelectNonPer.UseVisualStyleBackColor = True
        '
        'rbPSelectNorm
        '
        Me.rbPSelectNorm.AutoSize = True
        Me.rbPSelectNorm.Checked = True
        Me.rbPSelectNorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPSelectNorm.Location = New System.Drawing.Point(6, 22)
        Me.rbPSelectNorm.Name = "rbPSelectNorm"
        Me.rbPSelectNorm.Size = New System.Drawing.Size(121, 19)
        Me.rbPSelectNorm.TabIndex = 0
        Me.rbPSelectNorm.TabStop = True
        Me.rbPSelectNorm.Text = "Pulse Modulation"
        Me.rbPSelectNorm.UseVisualStyleBackColor = True
        '
        'btnRFOnOff4
        '
        Me.btnRFOnOff4.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff4.Location = New System.Drawing.Point(491, 237)
        Me.btnRFOnOff4.Name = "btnRFOnOff4"
        Me.btnRFOnOff4.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff4.TabIndex = 115
        Me.btnRFOnOff4.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff4, "Turns RF ON/OFF.")
        Me.btnRFOnOff4.UseVisualStyleBackColor = False
        '
        'gbextpulse
        '
        Me.gbextpulse.Controls.Add(Me.rbPulmInt)
        Me.gbextpulse.Controls.Add(Me.rbPulmExt)
        Me.gbextpulse.Controls.Add(Me.lblpulsewait)
        Me.gbextpulse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbextpulse.Location = New System.Drawing.Point(6, 6)
        Me.gbextpulse.Name = "gbextpulse"
        Me.gbextpulse.Size = New System.Drawing.Size(131, 86)
        Me.gbextpulse.TabIndex = 113
        Me.gbextpulse.TabStop = False
        Me.gbextpulse.Text = "Source"
        '
        'rbPulmInt
        '
        Me.rbPulmInt.AutoSize = True
        Me.rbPulmInt.Checked = True
        Me.rbPulmInt.Location = New System.Drawing.Point(6, 47)
        Me.rbPulmInt.Name = "rbPulmInt"
        Me.rbPulmInt.Size = New System.Drawing.Size(66, 19)
        Me.rbPulmInt.TabIndex = 113
        Me.rbPulmInt.TabStop = True
        Me.rbPulmInt.Text = "Internal"
        Me.rbPulmInt.UseVisualStyleBackColor = True
        '
        'rbPulmExt
        '
        Me.rbPulmExt.AutoSize = True
        Me.rbPulmExt.Location = New System.Drawing.Point(6, 22)
        Me.rbPulmExt.Name = "rbPulmExt"
        Me.rbPulmExt.Size = New System.Drawing.Size(70, 19)
        Me.rbPulmExt.TabIndex = 112
        Me.rbPulmExt.Text = "External"
        Me.rbPulmExt.UseVisualStyleBackColor = True
        '
        'lblpulsewait
        '
        Me.lblpulsewait.AutoSize = True
        Me.lblpulsewait.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblpulsewait.Location = New System.Drawing.Point(80, 32)
        Me.lblpulsewait.Name = "lblpulsewait"
        Me.lblpulsewait.Size = New System.Drawing.Size(0, 13)
        Me.lblpulsewait.TabIndex = 1
        '
        'btnmod
        '
        Me.btnmod.BackColor = System.Drawing.Color.OrangeRed
        Me.btnmod.Location = New System.Drawing.Point(386, 250)
        Me.btnmod.Name = "btnmod"
        Me.btnmod.Size = New System.Drawing.Size(76, 42)
        Me.btnmod.TabIndex = 11
        Me.btnmod.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnmod, "Start/Stop Pulse Modulation.")
        Me.btnmod.UseVisualStyleBackColor = False
        '
        'tbAM
        '
        Me.tbAM.Controls.Add(Me.amPanelSend)
        Me.tbAM.Controls.Add(Me.amPanelFreq)
        Me.tbAM.Controls.Add(Me.btnAMStat)
        Me.tbAM.Controls.Add(Me.btnRFOnOff8)
        Me.tbAM.Controls.Add(Me.amSourceBox)
        Me.tbAM.Controls.Add(Me.lblQuesModAm)
        Me.tbAM.Controls.Add(Me.amShapeBox)
        Me.tbAM.Location = New System.Drawing.Point(4, 25)
        Me.tbAM.Name = "tbAM"
        Me.tbAM.Padding = New System.Windows.Forms.Padding(3)
        Me.tbAM.Size = New System.Drawing.Size(708, 305)
        Me.tbAM.TabIndex = 5
        Me.tbAM.Text = "AM"
        Me.tbAM.UseVisualStyleBackColor = True
        '
        'amPanelSend
        '
        Me.amPanelSend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.amPanelSend.Controls.Add(Me.apAmDept)
        Me.amPanelSend.Controls.Add(Me.lblAmDept)
        Me.amPanelSend.Controls.Add(Me.lblAmSens)
        Me.amPanelSend.Controls.Add(Me.apAmSens)
        Me.amPanelSend.Location = New System.Drawing.Point(284, 104)
        Me.amPanelSend.Name = "amPanelSend"
        Me.amPanelSend.Size = New System.Drawing.Size(200, 130)
        Me.amPanelSend.TabIndex = 132
        '
        'apAmDept
        '
        Me.apAmDept.DigitsInt = 2
        Me.apAmDept.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apAmDept.Location = New System.Drawing.Point(6, 34)
        Me.apAmDept.MaxVal = 99.0R
        Me.apAmDept.MinStep = 0.0R
        Me.apAmDept.MinVal = 0.0R
        Me.apAmDept.Name = "apAmDept"
    End Sub

End Class
