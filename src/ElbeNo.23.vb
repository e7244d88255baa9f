Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.apAmDept.ShowUnit = True
        Me.apAmDept.Size = New System.Drawing.Size(71, 82)
        Me.apAmDept.TabIndex = 126
        Me.apAmDept.UnitLabel = "%"
        '
        'lblAmDept
        '
        Me.lblAmDept.AutoSize = True
        Me.lblAmDept.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAmDept.Location = New System.Drawing.Point(4, 18)
        Me.lblAmDept.Name = "lblAmDept"
        Me.lblAmDept.Size = New System.Drawing.Size(91, 13)
        Me.lblAmDept.TabIndex = 114
        Me.lblAmDept.Text = "Modulation Depth"
        '
        'lblAmSens
        '
        Me.lblAmSens.AutoSize = True
        Me.lblAmSens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAmSens.Location = New System.Drawing.Point(4, 18)
        Me.lblAmSens.Name = "lblAmSens"
        Me.lblAmSens.Size = New System.Drawing.Size(141, 13)
        Me.lblAmSens.TabIndex = 128
        Me.lblAmSens.Text = "Modulation Depth Sensitivity"
        '
        'apAmSens
        '
        Me.apAmSens.DigitsInt = 3
        Me.apAmSens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apAmSens.Location = New System.Drawing.Point(6, 34)
        Me.apAmSens.MaxVal = 300.0R
        Me.apAmSens.MinStep = 0.0R
        Me.apAmSens.MinVal = 10.0R
        Me.apAmSens.Name = "apAmSens"
        Me.apAmSens.ShowUnit = True
        Me.apAmSens.Size = New System.Drawing.Size(111, 82)
        Me.apAmSens.TabIndex = 127
        Me.apAmSens.UnitLabel = "%/V"
        '
        'amPanelFreq
        '
        Me.amPanelFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.amPanelFreq.Controls.Add(Me.apAmIntFreq)
        Me.amPanelFreq.Controls.Add(Me.lblAmIntFreq)
        Me.amPanelFreq.Location = New System.Drawing.Point(6, 104)
        Me.amPanelFreq.Name = "amPanelFreq"
        Me.amPanelFreq.Size = New System.Drawing.Size(272, 130)
        Me.amPanelFreq.TabIndex = 131
        '
        'apAmIntFreq
        '
        Me.apAmIntFreq.DigitsInt = 5
        Me.apAmIntFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apAmIntFreq.Location = New System.Drawing.Point(6, 34)
        Me.apAmIntFreq.MaxVal = 50000.0R
        Me.apAmIntFreq.MinStep = 0.0R
        Me.apAmIntFreq.MinVal = 10.0R
        Me.apAmIntFreq.Name = "apAmIntFreq"
        Me.apAmIntFreq.ShowUnit = True
        Me.apAmIntFreq.Size = New System.Drawing.Size(160, 82)
        Me.apAmIntFreq.TabIndex = 125
        Me.apAmIntFreq.UnitLabel = "Hz"
        '
        'lblAmIntFreq
        '
        Me.lblAmIntFreq.AutoSize = True
        Me.lblAmIntFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAmIntFreq.Location = New System.Drawing.Point(4, 18)
        Me.lblAmIntFreq.Name = "lblAmIntFreq"
        Me.lblAmIntFreq.Size = New System.Drawing.Size(112, 13)
        Me.lblAmIntFreq.TabIndex = 117
        Me.lblAmIntFreq.Text = "Modulation Frequency"
        '
        'btnAMStat
        '
        Me.btnAMStat.BackColor = System.Drawing.Color.OrangeRed
        Me.btnAMStat.Location = New System.Drawing.Point(386, 250)
        Me.btnAMStat.Name = "btnAMStat"
        Me.btnAMStat.Size = New System.Drawing.Size(76, 42)
        Me.btnAMStat.TabIndex = 118
        Me.btnAMStat.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnAMStat, "Start/Stop Amplitude Modulation.")
        Me.btnAMStat.UseVisualStyleBackColor = False
        '
        'btnRFOnOff8
        '
        Me.btnRFOnOff8.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff8.Location = New System.Drawing.Point(491, 237)
        Me.btnRFOnOff8.Name = "btnRFOnOff8"
        Me.btnRFOnOff8.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff8.TabIndex = 127
        Me.btnRFOnOff8.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff8, "Turns RF ON/OFF.")
        Me.btnRFOnOff8.UseVisualStyleBackColor = False
        '
        'amSourceBox
        '
        Me.amSourceBox.Controls.Add(Me.rbAmSourInt)
        Me.amSourceBox.Controls.Add(Me.rbAmSourExt)
        Me.amSourceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.amSourceBox.Location = New System.Drawing.Point(6, 6)
        Me.amSourceBox.Name = "amSourceBox"
        Me.amSourceBox.Size = New System.Drawing.Size(131, 86)
        Me.amSourceBox.TabIndex = 130
        Me.amSourceBox.TabStop = False
        Me.amSourceBox.Text = "Source"
        '
        'rbAmSourInt
        '
        Me.rbAmSourInt.AutoSize = True
        Me.rbAmSourInt.Checked = True
        Me.rbAmSourInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.rbAmSourInt.Location = New System.Drawing.Point(6, 47)
        Me.rbAmSourInt.Name = "rbAmSourInt"
        Me.rbAmSourInt.Size = New System.Drawing.Size(66, 19)
        Me.rbAmSourInt.TabIndex = 122
        Me.rbAmSourInt.TabStop = True
        Me.rbAmSourInt.Text = "Internal"
        Me.rbAmSourInt.UseVisualStyleBackColor = True
        '
        'rbAmSourExt
        '
        Me.rbAmSourExt.AutoSize = True
        Me.rbAmSourExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.rbAmSourExt.Location = New System.Drawing.Point(6, 22)
        Me.rbAmSourExt.Name = "rbAmSourExt"
        Me.rbAmSourExt.Size = New System.Drawing.Size(70, 19)
        Me.rbAmSourExt.TabIndex = 123
        Me.rbAmSourExt.Text = "External"
        Me.rbAmSourExt.UseVisualStyleBackColor = True
        '
        'lblQuesModAm
        '
        Me.lblQuesModAm.AutoSize = True
        Me.lblQuesModAm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblQuesModAm.Location = New System.Drawing.Point(506, 171)
        Me.lblQuesModAm.Name = "lblQuesModAm"
        Me.lblQuesModAm.Size = New System.Drawing.Size(105, 52)
        Me.lblQuesModAm.TabIndex = 126
        Me.lblQuesModAm.Text = "AM MODULATION" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DEPTH TOO HIGH" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reduce depth or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "reduce output power"
        '
        'amShapeBox
        '
        Me.amShapeBox.Controls.Add(Me.rbAmIntShapSine)
        Me.amShapeBox.Controls.Add(Me.rbAmIntShapSqu)
        Me.amShapeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.amShapeBox.Location = New System.Drawing.Point(322, 6)
        Me.amShapeBox.Name = "amShapeBox"
        Me.amShapeBox.Size = New System.Drawing.Size(131, 86)
        Me.amShapeBox.TabIndex = 129
        Me.amShapeBox.TabStop = False
        Me.amShapeBox.Text = "Shape"
        '
        'rbAmIntShapSine
        '
        Me.rbAmIntShapSine.AutoSize = True
        Me.rbAmIntShapSine.Checked = True
        Me.rbAmIntShapSine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.rbAmIntShapSine.Location = New System.Drawing.Point(6, 22)
        Me.rbAmIntShapSine.Name = "rbAmIntShapSine"
        Me.rbAmIntShapSine.Size = New System.Drawing.Size(50, 19)
        Me.rbAmIntShapSine.TabIndex = 122
        Me.rbAmIntShapSine.TabStop = True
        Me.rbAmIntShapSine.Text = "Sine"
        Me.rbAmIntShapSine.UseVisualStyleBackColor = True
        '
        'rbAmIntShapSqu
        '
        Me.rbAmIntShapSqu.AutoSize = True
        Me.rbAmIntShapSqu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.rbAmIntShapSqu.Location = New System.Drawing.Point(6, 47)
        Me.rbAmIntShapSqu.Name = "rbAmIntShapSqu"
        Me.rbAmIntShapSqu.Size = New System.Drawing.Size(65, 19)
        Me.rbAmIntShapSqu.TabIndex = 123
        Me.rbAmIntShapSqu.Text = "Square"
        Me.rbAmIntShapSqu.UseVisualStyleBackColor = True
        '
        'tbFM
        '
        Me.tbFM.Controls.Add(Me.fmPanelFreq)
        Me.tbFM.Controls.Add(Me.fmShapeBox)
        Me.tbFM.Controls.Add(Me.fmPanelSens)
        Me.tbFM.Controls.Add(Me.fmSourBox)
        Me.tbFM.Controls.Add(Me.btnRFOnOff5)
        Me.tbFM.Controls.Add(Me.btnFmStat)
        Me.tbFM.Controls.Add(Me.gbFm)
        Me.tbFM.Location = New System.Drawing.Point(4, 25)
        Me.tbFM.Name = "tbFM"
        Me.tbFM.Padding = New System.Windows.Forms.Padding(3)
        Me.tbFM.Size = New System.Drawing.Size(708, 305)
        Me.tbFM.TabIndex = 1
        Me.tbFM.Text = "FM"
        Me.tbFM.UseVisualStyleBackColor = True
        '
        'fmPanelFreq
        '
        Me.fmPanelFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmPanelFreq.Controls.Add(Me.apFmPmFreq)
        Me.fmPanelFreq.Controls.Add(Me.Label32)
        Me.fmPanelFreq.Location = New System.Drawing.Point(6, 104)
        Me.fmPanelFreq.Name = "fmPanelFreq"
        Me.fmPanelFreq.Size = New System.Drawing.Size(272, 130)
        Me.fmPanelFreq.TabIndex = 121
        '
        'apFmPmFreq
        '
        Me.apFmPmFreq.DigitGroup = True
        Me.apFmPmFreq.DigitsInt = 6
        Me.apFmPmFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apFmPmFreq.Location = New System.Drawing.Point(6, 34)
        Me.apFmPmFreq.MaxVal = 100000000.0R
        Me.apFmPmFreq.MinStep = 0.0R
        Me.apFmPmFreq.MinVal = 10.0R
        Me.apFmPmFreq.Name = "apFmPmFreq"
        Me.apFmPmFreq.ShowUnit = True
        Me.apFmPmFreq.Size = New System.Drawing.Size(192, 82)
        Me.apFmPmFreq.TabIndex = 120
        Me.apFmPmFreq.UnitLabel = "Hz"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label32.Location = New System.Drawing.Point(4, 18)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(112, 13)
        Me.Label32.TabIndex = 119
        Me.Label32.Text = "Modulation Frequency"
        '
        'fmShapeBox
        '
        Me.fmShapeBox.AutoSize = True
        Me.fmShapeBox.Controls.Add(Me.rbFmRampDownShape)
        Me.fmShapeBox.Controls.Add(Me.rbFmFsShape)
        Me.fmShapeBox.Controls.Add(Me.rbFmRampUpShape)
        Me.fmShapeBox.Controls.Add(Me.rbFmTriangleShape)
        Me.fmShapeBox.Controls.Add(Me.rbFmSineShape)
        Me.fmShapeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmShapeBox.Location = New System.Drawing.Point(322, 6)
        Me.fmShapeBox.Name = "fmShapeBox"
        Me.fmShapeBox.Size = New System.Drawing.Size(303, 86)
        Me.fmShapeBox.TabIndex = 118
        Me.fmShapeBox.TabStop = False
        Me.fmShapeBox.Text = "Shape"
        '
        'rbFmRampDownShape
        '
        Me.rbFmRampDownShape.AutoSize = True
        Me.rbFmRampDownShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFmRampDownShape.Location = New System.Drawing.Point(195, 22)
        Me.rbFmRampDownShape.Name = "rbFmRampDownShape"
        Me.rbFmRampDownShape.Size = New System.Drawing.Size(94, 19)
        Me.rbFmRampDownShape.TabIndex = 4
        Me.rbFmRampDownShape.Text = "Ramp Down"
        Me.rbFmRampDownShape.UseVisualStyleBackColor = True
        '
        'rbFmFsShape
        '
        Me.rbFmFsShape.AutoSize = True
        Me.rbFmFsShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFmFsShape.Location = New System.Drawing.Point(102, 47)
        Me.rbFmFsShape.Name = "rbFmFsShape"
        Me.rbFmFsShape.Size = New System.Drawing.Size(65, 19)
        Me.rbFmFsShape.TabIndex = 3
        Me.rbFmFsShape.Text = "Square"
        Me.rbFmFsShape.UseVisualStyleBackColor = True
        '
        'rbFmRampUpShape
        '
        Me.rbFmRampUpShape.AutoSize = True
        Me.rbFmRampUpShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFmRampUpShape.Location = New System.Drawing.Point(102, 22)
        Me.rbFmRampUpShape.Name = "rbFmRampUpShape"
        Me.rbFmRampUpShape.Size = New System.Drawing.Size(78, 19)
        Me.rbFmRampUpShape.TabIndex = 2
        Me.rbFmRampUpShape.Text = "Ramp Up"
        Me.rbFmRampUpShape.UseVisualStyleBackColor = True
        '
        'rbFmTriangleShape
        '
        Me.rbFmTriangleShape.AutoSize = True
        Me.rbFmTriangleShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFmTriangleShape.Location = New System.Drawing.Point(6, 47)
        Me.rbFmTriangleShape.Name = "rbFmTriangleShape"
        Me.rbFmTriangleShape.Size = New System.Drawing.Size(70, 19)
        Me.rbFmTriangleShape.TabIndex = 1
        Me.rbFmTriangleShape.Text = "Triangle"
        Me.rbFmTriangleShape.UseVisualStyleBackColor = True
        '
        'rbFmSineShape
        '
        Me.rbFmSineShape.AutoSize = True
        Me.rbFmSineShape.Checked = True
        Me.rbFmSineShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFmSineShape.Location = New System.Drawing.Point(6, 22)
        Me.rbFmSineShape.Name = "rbFmSineShape"
        Me.rbFmSineShape.Size = New System.Drawing.Size(50, 19)
        Me.rbFmSineShape.TabIndex = 0
        Me.rbFmSineShape.TabStop = True
        Me.rbFmSineShape.Text = "Sine"
        Me.rbFmSineShape.UseVisualStyleBackColor = True
        '
        'fmPanelSens
        '
        Me.fmPanelSens.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmPanelSens.Controls.Add(Me.apFmSensDev)
        Me.fmPanelSens.Controls.Add(Me.lblFmValue)
        Me.fmPanelSens.Location = New System.Drawing.Point(284, 104)
        Me.fmPanelSens.Name = "fmPanelSens"
        Me.fmPanelSens.Size = New System.Drawing.Size(341, 130)
        Me.fmPanelSens.TabIndex = 119
        '
        'apFmSensDev
        '
        Me.apFmSensDev.DigitGroup = True
        Me.apFmSensDev.DigitsInt = 9
        Me.apFmSensDev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apFmSensDev.Location = New System.Drawing.Point(7, 34)
        Me.apFmSensDev.MaxVal = 100000000.0R
        Me.apFmSensDev.MinStep = 0.0R
        Me.apFmSensDev.MinVal = 0.0R
        Me.apFmSensDev.Name = "apFmSensDev"
        Me.apFmSensDev.ShowUnit = True
        Me.apFmSensDev.Size = New System.Drawing.Size(292, 82)
        Me.apFmSensDev.TabIndex = 119
        Me.apFmSensDev.UnitLabel = "Hz/V"
        '
        'lblFmValue
        '
        Me.lblFmValue.AutoSize = True
        Me.lblFmValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblFmValue.Location = New System.Drawing.Point(4, 18)
        Me.lblFmValue.Name = "lblFmValue"
        Me.lblFmValue.Size = New System.Drawing.Size(54, 13)
        Me.lblFmValue.TabIndex = 115
        Me.lblFmValue.Text = "Sensitivity"
        '
        'fmSourBox
        '
        Me.fmSourBox.Controls.Add(Me.rbFmpmSourInt)
        Me.fmSourBox.Controls.Add(Me.rbFmpmSourExt)
        Me.fmSourBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.fmSourBox.Location = New System.Drawing.Point(6, 6)
        Me.fmSourBox.Name = "fmSourBox"
        Me.fmSourBox.Size = New System.Drawing.Size(131, 86)
        Me.fmSourBox.TabIndex = 117
        Me.fmSourBox.TabStop = False
        Me.fmSourBox.Text = "Source"
        '
        'rbFmpmSourInt
        '
        Me.rbFmpmSourInt.AutoSize = True
        Me.rbFmpmSourInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.rbFmpmSourInt.Location = New System.Drawing.Point(6, 47)
        Me.rbFmpmSourInt.Name = "rbFmpmSourInt"
        Me.rbFmpmSourInt.Size = New System.Drawing.Size(66, 19)
        Me.rbFmpmSourInt.TabIndex = 1
        Me.rbFmpmSourInt.Text = "Internal"
        Me.rbFmpmSourInt.UseVisualStyleBackColor = True
        '
        'rbFmpmSourExt
        '
        Me.rbFmpmSourExt.AutoSize = True
        Me.rbFmpmSourExt.Checked = True
        Me.rbFmpmSourExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.rbFmpmSourExt.Location = New System.Drawing.Point(6, 22)
        Me.rbFmpmSourExt.Name = "rbFmpmSourExt"
        Me.rbFmpmSourExt.Size = New System.Drawing.Size(70, 19)
        Me.rbFmpmSourExt.TabIndex = 0
        Me.rbFmpmSourExt.TabStop = True
        Me.rbFmpmSourExt.Text = "External"
        Me.rbFmpmSourExt.UseVisualStyleBackColor = True
        '
        'btnRFOnOff5
        '
        Me.btnRFOnOff5.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff5.Location = New System.Drawing.Point(491, 237)
        Me.btnRFOnOff5.Name = "btnRFOnOff5"
        Me.btnRFOnOff5.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff5.TabIndex = 116
        Me.btnRFOnOff5.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff5, "Turns RF ON/OFF.")
        Me.btnRFOnOff5.UseVisualStyleBackColor = False
        '
        'btnFmStat
        '
        Me.btnFmStat.BackColor = System.Drawing.Color.OrangeRed
        Me.btnFmStat.Location = New System.Drawing.Point(386, 250)
        Me.btnFmStat.Name = "btnFmStat"
        Me.btnFmStat.Size = New System.Drawing.Size(76, 42)
        Me.btnFmStat.TabIndex = 12
        Me.btnFmStat.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnFmStat, "Start/Stop Frequency Modulation.")
        Me.btnFmStat.UseVisualStyleBackColor = False
        '
        'gbFm
        '
        Me.gbFm.AutoSize = True
        Me.gbFm.Controls.Add(Me.rbFmCoupAc)
        Me.gbFm.Controls.Add(Me.rbFmCoupDc)
        Me.gbFm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFm.Location = New System.Drawing.Point(208, 6)
        Me.gbFm.Name = "gbFm"
        Me.gbFm.Size = New System.Drawing.Size(99, 86)
        Me.gbFm.TabIndex = 113
        Me.gbFm.TabStop = False
        Me.gbFm.Text = "Coupling"
        '
        'rbFmCoupAc
        '
        Me.rbFmCoupAc.AutoSize = True
        Me.rbFmCoupAc.Checked = True
        Me.rbFmCoupAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.rbFmCoupAc.Location = New System.Drawing.Point(6, 22)
        Me.rbFmCoupAc.Name = "rbFmCoupAc"
        Me.rbFmCoupAc.Size = New System.Drawing.Size(40, 19)
        Me.rbFmCoupAc.TabIndex = 122
        Me.rbFmCoupAc.TabStop = True
        Me.rbFmCoupAc.Text = "AC"
        Me.rbFmCoupAc.UseVisualStyleBackColor = True
        '
        'rbFmCoupDc
        '
        Me.rbFmCoupDc.AutoSize = True
        Me.rbFmCoupDc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.rbFmCoupDc.Location = New System.Drawing.Point(6, 47)
        Me.rbFmCoupDc.Name = "rbFmCoupDc"
        Me.rbFmCoupDc.Size = New System.Drawing.Size(42, 19)
        Me.rbFmCoupDc.TabIndex = 121
        Me.rbFmCoupDc.Text = "DC"
        Me.rbFmCoupDc.UseVisualStyleBackColor = True
        '
        'tbPM
        '
        Me.tbPM.Controls.Add(Me.PmShapeBox)
        Me.tbPM.Controls.Add(Me.pmSourceBox)
        Me.tbPM.Controls.Add(Me.pmPanelSens)
        Me.tbPM.Controls.Add(Me.pmPanelFreq)
        Me.tbPM.Controls.Add(Me.btnRFOnOff10)
        Me.tbPM.Controls.Add(Me.btnPmStat)
        Me.tbPM.Location = New System.Drawing.Point(4, 25)
        Me.tbPM.Name = "tbPM"
        Me.tbPM.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPM.Size = New System.Drawing.Size(708, 305)
        Me.tbPM.TabIndex = 6
        Me.tbPM.Text = "PM"
        Me.tbPM.UseVisualStyleBackColor = True
        '
        'PmShapeBox
        '
        Me.PmShapeBox.AutoSize = True
        Me.PmShapeBox.Controls.Add(Me.rbPmRdShape)
        Me.PmShapeBox.Controls.Add(Me.rbPmSquShape)
        Me.PmShapeBox.Controls.Add(Me.rbPmRuShape)
        Me.PmShapeBox.Controls.Add(Me.rbPmTriShape)
        Me.PmShapeBox.Controls.Add(Me.rbPmSineShape)
        Me.PmShapeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PmShapeBox.Location = New System.Drawing.Point(284, 6)
        Me.PmShapeBox.Name = "PmShapeBox"
        Me.PmShapeBox.Size = New System.Drawing.Size(306, 86)
        Me.PmShapeBox.TabIndex = 126
        Me.PmShapeBox.TabStop = False
        Me.PmShapeBox.Text = "Shape"
        '
        'rbPmRdShape
        '
        Me.rbPmRdShape.AutoSize = True
        Me.rbPmRdShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPmRdShape.Location = New System.Drawing.Point(198, 22)
        Me.rbPmRdShape.Name = "rbPmRdShape"
        Me.rbPmRdShape.Size = New System.Drawing.Size(94, 19)
        Me.rbPmRdShape.TabIndex = 4
        Me.rbPmRdShape.Text = "Ramp Down"
        Me.rbPmRdShape.UseVisualStyleBackColor = True
        '
        'rbPmSquShape
        '
        Me.rbPmSquShape.AutoSize = True
        Me.rbPmSquShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPmSquShape.Location = New System.Drawing.Point(97, 47)
        Me.rbPmSquShape.Name = "rbPmSquShape"
        Me.rbPmSquShape.Size = New System.Drawing.Size(65, 19)
        Me.rbPmSquShape.TabIndex = 3
        Me.rbPmSquShape.Text = "Square"
        Me.rbPmSquShape.UseVisualStyleBackColor = True
        '
        'rbPmRuShape
        '
        Me.rbPmRuShape.AutoSize = True
        Me.rbPmRuShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPmRuShape.Location = New System.Drawing.Point(97, 22)
        Me.rbPmRuShape.Name = "rbPmRuShape"
        Me.rbPmRuShape.Size = New System.Drawing.Size(78, 19)
        Me.rbPmRuShape.TabIndex = 2
        Me.rbPmRuShape.Text = "Ramp Up"
        Me.rbPmRuShape.UseVisualStyleBackColor = True
        '
        'rbPmTriShape
        '
        Me.rbPmTriShape.AutoSize = True
        Me.rbPmTriShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPmTriShape.Location = New System.Drawing.Point(6, 47)
        Me.rbPmTriShape.Name = "rbPmTriShape"
        Me.rbPmTriShape.Size = New System.Drawing.Size(70, 19)
        Me.rbPmTriShape.TabIndex = 1
        Me.rbPmTriShape.Text = "Triangle"
        Me.rbPmTriShape.UseVisualStyleBackColor = True
        '
        'rbPmSineShape
        '
        Me.rbPmSineShape.AutoSize = True
        Me.rbPmSineShape.Checked = True
        Me.rbPmSineShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPmSineShape.Location = New System.Drawing.Point(6, 22)
        Me.rbPmSineShape.Name = "rbPmSineShape"
        Me.rbPmSineShape.Size = New System.Drawing.Size(50, 19)
        Me.rbPmSineShape.TabIndex = 0
        Me.rbPmSineShape.TabStop = True
        Me.rbPmSineShape.Text = "Sine"
        Me.rbPmSineShape.UseVisualStyleBackColor = True
        '
        'pmSourceBox
        '
        Me.pmSourceBox.Controls.Add(Me.rbPmInt)
        Me.pmSourceBox.Controls.Add(Me.rbPmExt)
        Me.pmSourceBox.Controls.Add(Me.Label40)
        Me.pmSourceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pmSourceBox.Location = New System.Drawing.Point(6, 6)
        Me.pmSourceBox.Name = "pmSourceBox"
        Me.pmSourceBox.Size = New System.Drawing.Size(131, 86)
        Me.pmSourceBox.TabIndex = 125
        Me.pmSourceBox.TabStop = False
        Me.pmSourceBox.Text = "Source"
        '
        'rbPmInt
        '
        Me.rbPmInt.AutoSize = True
        Me.rbPmInt.Location = New System.Drawing.Point(6, 47)
        Me.rbPmInt.Name = "rbPmInt"
        Me.rbPmInt.Size = New System.Drawing.Size(66, 19)
        Me.rbPmInt.TabIndex = 113
        Me.rbPmInt.Text = "Internal"
        Me.rbPmInt.UseVisualStyleBackColor = True
        '
        'rbPmExt
        '
        Me.rbPmExt.AutoSize = True
        Me.rbPmExt.Checked = True
        Me.rbPmExt.Location = New System.Drawing.Point(6, 22)
        Me.rbPmExt.Name = "rbPmExt"
        Me.rbPmExt.Size = New System.Drawing.Size(70, 19)
        Me.rbPmExt.TabIndex = 112
        Me.rbPmExt.TabStop = True
        Me.rbPmExt.Text = "External"
        Me.rbPmExt.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label40.Location = New System.Drawing.Point(80, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(0, 13)
        Me.Label40.TabIndex = 1
        '
        'pmPanelSens
        '
        Me.pmPanelSens.AutoSize = True
        Me.pmPanelSens.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pmPanelSens.Controls.Add(Me.lblPmValue)
        Me.pmPanelSens.Controls.Add(Me.apPmSensDev)
        Me.pmPanelSens.Location = New System.Drawing.Point(284, 104)
        Me.pmPanelSens.Name = "pmPanelSens"
        Me.pmPanelSens.Size = New System.Drawing.Size(235, 130)
        Me.pmPanelSens.TabIndex = 124
        '
        'lblPmValue
        '
        Me.lblPmValue.AutoSize = True
        Me.lblPmValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPmValue.Location = New System.Drawing.Point(4, 18)
        Me.lblPmValue.Name = "lblPmValue"
        Me.lblPmValue.Size = New System.Drawing.Size(54, 13)
        Me.lblPmValue.TabIndex = 116
        Me.lblPmValue.Text = "Sensitivity"
        '
        'apPmSensDev
        '
        Me.apPmSensDev.DigitsFrac = 2
        Me.apPmSensDev.DigitsInt = 3
        Me.apPmSensDev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apPmSensDev.Location = New System.Drawing.Point(6, 34)
        Me.apPmSensDev.MaxVal = 99.99R
        Me.apPmSensDev.MinStep = 0.0R
        Me.apPmSensDev.MinVal = 0.0R
        Me.apPmSensDev.Name = "apPmSensDev"
        Me.apPmSensDev.ShowUnit = True
        Me.apPmSensDev.Size = New System.Drawing.Size(190, 82)
        Me.apPmSensDev.TabIndex = 120
        Me.apPmSensDev.UnitLabel = "rad/V"
        '
        'pmPanelFreq
        '
        Me.pmPanelFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pmPanelFreq.Controls.Add(Me.pmFreq)
        Me.pmPanelFreq.Controls.Add(Me.Label36)
        Me.pmPanelFreq.Location = New System.Drawing.Point(6, 104)
        Me.pmPanelFreq.Name = "pmPanelFreq"
        Me.pmPanelFreq.Size = New System.Drawing.Size(272, 130)
        Me.pmPanelFreq.TabIndex = 123
        '
        'pmFreq
        '
        Me.pmFreq.DigitGroup = True
        Me.pmFreq.DigitsInt = 6
        Me.pmFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.pmFreq.Location = New System.Drawing.Point(6, 34)
        Me.pmFreq.MaxVal = 10000.0R
        Me.pmFreq.MinStep = 0.0R
        Me.pmFreq.MinVal = 10.0R
        Me.pmFreq.Name = "pmFreq"
        Me.pmFreq.ShowUnit = True
        Me.pmFreq.Size = New System.Drawing.Size(192, 82)
        Me.pmFreq.TabIndex = 122
        Me.pmFreq.UnitLabel = "Hz"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label36.Location = New System.Drawing.Point(4, 18)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(112, 13)
        Me.Label36.TabIndex = 121
        Me.Label36.Text = "Modulation Frequency"
        '
        'btnRFOnOff10
        '
        Me.btnRFOnOff10.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff10.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff10.Location = New System.Drawing.Point(491, 237)
        Me.btnRFOnOff10.Name = "btnRFOnOff10"
        Me.btnRFOnOff10.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff10.TabIndex = 117
        Me.btnRFOnOff10.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff10, "Turns RF ON/OFF.")
        Me.btnRFOnOff10.UseVisualStyleBackColor = False
        '
        'btnPmStat
        '
        Me.btnPmStat.BackColor = System.Drawing.Color.OrangeRed
        Me.btnPmStat.Location = New System.Drawing.Point(386, 250)
        Me.btnPmStat.Name = "btnPmStat"
        Me.btnPmStat.Size = New System.Drawing.Size(76, 42)
        Me.btnPmStat.TabIndex = 12
        Me.btnPmStat.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnPmStat, "Start/Stop Phase Modulation.")
        Me.btnPmStat.UseVisualStyleBackColor = False
        '
        'tbCHIRP
        '
        Me.tbCHIRP.Controls.Add(Me.chirpDirBOx)
        Me.tbCHIRP.Controls.Add(Me.ChirpRepetitionPeriodPanel)
        Me.tbCHIRP.Controls.Add(Me.cbChirpBlankRF)
        Me.tbCHIRP.Controls.Add(Me.chirPanelCount)
        Me.tbCHIRP.Controls.Add(Me.chirPanelFreq)
        Me.tbCHIRP.Controls.Add(Me.chirpPanelSpan)
        Me.tbCHIRP.Controls.Add(Me.chirpPanelTime)
        Me.tbCHIRP.Controls.Add(Me.btnRFOnOff9)
        Me.tbCHIRP.Controls.Add(Me.btnChirpStart)
        Me.tbCHIRP.Location = New System.Drawing.Point(4, 25)
        Me.tbCHIRP.Name = "tbCHIRP"
        Me.tbCHIRP.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCHIRP.Size = New System.Drawing.Size(708, 305)
        Me.tbCHIRP.TabIndex = 4
        Me.tbCHIRP.Text = "CHIRP"
        Me.tbCHIRP.UseVisualStyleBackColor = True
        '
        'chirpDirBOx
        '
        Me.chirpDirBOx.AutoSize = True
        Me.chirpDirBOx.Controls.Add(Me.chirpBiDir)
        Me.chirpDirBOx.Controls.Add(Me.chirpDirUp)
        Me.chirpDirBOx.Controls.Add(Me.chirpDirDown)
        Me.chirpDirBOx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chirpDirBOx.Location = New System.Drawing.Point(260, 211)
        Me.chirpDirBOx.Name = "chirpDirBOx"
        Me.chirpDirBOx.Size = New System.Drawing.Size(111, 103)
        Me.chirpDirBOx.TabIndex = 121
        Me.chirpDirBOx.TabStop = False
        Me.chirpDirBOx.Text = "Direction"
        '
        'chirpBiDir
        '
        Me.chirpBiDir.AutoSize = True
        Me.chirpBiDir.Location = New System.Drawing.Point(9, 64)
        Me.chirpBiDir.Name = "chirpBiDir"
        Me.chirpBiDir.Size = New System.Drawing.Size(94, 19)
        Me.chirpBiDir.TabIndex = 2
        Me.chirpBiDir.Text = "Bidirectional"
        Me.chirpBiDir.UseVisualStyleBackColor = True
        '
        'chirpDirUp
        '
        Me.chirpDirUp.AutoSize = True
        Me.chirpDirUp.Checked = True
        Me.chirpDirUp.Location = New System.Drawing.Point(9, 39)
        Me.chirpDirUp.Name = "chirpDirUp"
        Me.chirpDirUp.Size = New System.Drawing.Size(41, 19)
        Me.chirpDirUp.TabIndex = 1
        Me.chirpDirUp.TabStop = True
        Me.chirpDirUp.Text = "Up"
        Me.chirpDirUp.UseVisualStyleBackColor = True
        '
        'chirpDirDown
        '
        Me.chirpDirDown.AutoSize = True
        Me.chirpDirDown.Location = New System.Drawing.Point(9, 17)
        Me.chirpDirDown.Name = "chirpDirDown"
        Me.chirpDirDown.Size = New System.Drawing.Size(57, 19)
        Me.chirpDirDown.TabIndex = 0
        Me.chirpDirDown.TabStop = True
        Me.chirpDirDown.Text = "Down"
        Me.chirpDirDown.UseVisualStyleBackColor = True
        '
        'ChirpRepetitionPeriodPanel
        '
        Me.ChirpRepetitionPeriodPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChirpRepetitionPeriodPanel.Controls.Add(Me.Label47)
        Me.ChirpRepetitionPeriodPanel.Controls.Add(Me.ChirpRepetitionPeriod)
        Me.ChirpRepetitionPeriodPanel.Location = New System.Drawing.Point(310, 109)
        Me.ChirpRepetitionPeriodPanel.Name = "ChirpRepetitionPeriodPanel"
        Me.ChirpRepetitionPeriodPanel.Size = New System.Drawing.Size(366, 100)
        Me.ChirpRepetitionPeriodPanel.TabIndex = 124
        Me.ChirpRepetitionPeriodPanel.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(3, 3)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(115, 13)
        Me.Label47.TabIndex = 19
        Me.Label47.Text = "Chirp Repetition Period"
        '
        'ChirpRepetitionPeriod
        '
        Me.ChirpRepetitionPeriod.DigitsFrac = 6
        Me.ChirpRepetitionPeriod.DigitsInt = 5
        Me.ChirpRepetitionPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ChirpRepetitionPeriod.Location = New System.Drawing.Point(6, 16)
        Me.ChirpRepetitionPeriod.MaxVal = 99999.999999R
        Me.ChirpRepetitionPeriod.MinStep = 0.0R
        Me.ChirpRepetitionPeriod.MinVal = 0.0R
        Me.ChirpRepetitionPeriod.Name = "ChirpRepetitionPeriod"
        Me.ChirpRepetitionPeriod.ShowUnit = True
        Me.ChirpRepetitionPeriod.Size = New System.Drawing.Size(344, 82)
        Me.ChirpRepetitionPeriod.TabIndex = 18
        Me.ChirpRepetitionPeriod.UnitLabel = "ms"
        '
        'cbChirpBlankRF
        '
        Me.cbChirpBlankRF.AutoSize = True
        Me.cbChirpBlankRF.Checked = True
        Me.cbChirpBlankRF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbChirpBlankRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbChirpBlankRF.Location = New System.Drawing.Point(23, 282)
        Me.cbChirpBlankRF.Name = "cbChirpBlankRF"
        Me.cbChirpBlankRF.Size = New System.Drawing.Size(143, 19)
        Me.cbChirpBlankRF.TabIndex = 123
        Me.cbChirpBlankRF.Text = "Disable RF when idle"
        Me.cbChirpBlankRF.UseVisualStyleBackColor = True
        '
        'chirPanelCount
        '
        Me.chirPanelCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chirPanelCount.Controls.Add(Me.chirpCountInf)
        Me.chirPanelCount.Controls.Add(Me.chirpCount)
        Me.chirPanelCount.Controls.Add(Me.Label43)
        Me.chirPanelCount.Location = New System.Drawing.Point(16, 217)
        Me.chirPanelCount.Name = "chirPanelCount"
        Me.chirPanelCount.Size = New System.Drawing.Size(166, 50)
        Me.chirPanelCount.TabIndex = 122
        '
        'chirpCountInf
        '
        Me.chirpCountInf.AutoSize = True
        Me.chirpCountInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chirpCountInf.Location = New System.Drawing.Point(78, 30)
        Me.chirpCountInf.Name = "chirpCountInf"
        Me.chirpCountInf.Size = New System.Drawing.Size(62, 19)
        Me.chirpCountInf.TabIndex = 2
        Me.chirpCountInf.Text = "Infinite"
        Me.chirpCountInf.UseVisualStyleBackColor = True
        '
        'chirpCount
        '
        Me.chirpCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chirpCount.Location = New System.Drawing.Point(78, 3)
        Me.chirpCount.Name = "chirpCount"
        Me.chirpCount.Size = New System.Drawing.Size(59, 21)
        Me.chirpCount.TabIndex = 1
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(3, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(69, 15)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Repetitions"
        '
        'chirPanelFreq
        '
        Me.chirPanelFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chirPanelFreq.Controls.Add(Me.Label42)
        Me.chirPanelFreq.Controls.Add(Me.ChirpCenterFreq)
        Me.chirPanelFreq.Location = New System.Drawing.Point(13, 4)
        Me.chirPanelFreq.Name = "chirPanelFreq"
        Me.chirPanelFreq.Size = New System.Drawing.Size(291, 101)
        Me.chirPanelFreq.TabIndex = 120
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(-1, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 13)
        Me.Label42.TabIndex = 3
        Me.Label42.Text = "Center Frequency"
        '
        'ChirpCenterFreq
        '
        Me.ChirpCenterFreq.AutoSize = True
        Me.ChirpCenterFreq.DigitsFrac = 3
        Me.ChirpCenterFreq.DigitsInt = 5
        Me.ChirpCenterFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ChirpCenterFreq.Location = New System.Drawing.Point(4, 16)
        Me.ChirpCenterFreq.MaxVal = 0.001R
        Me.ChirpCenterFreq.MinStep = 0.001R
        Me.ChirpCenterFreq.MinVal = 0.001R
        Me.ChirpCenterFreq.Name = "ChirpCenterFreq"
        Me.ChirpCenterFreq.ShowUnit = True
        Me.ChirpCenterFreq.Size = New System.Drawing.Size(275, 82)
        Me.ChirpCenterFreq.TabIndex = 2
        Me.ChirpCenterFreq.UnitLabel = "MHz"
        '
        'chirpPanelSpan
        '
        Me.chirpPanelSpan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chirpPanelSpan.Controls.Add(Me.Span)
        Me.chirpPanelSpan.Controls.Add(Me.ChirpFreqSpan)
        Me.chirpPanelSpan.Location = New System.Drawing.Point(14, 108)
        Me.chirpPanelSpan.Name = "chirpPanelSpan"
        Me.chirpPanelSpan.Size = New System.Drawing.Size(291, 101)
        Me.chirpPanelSpan.TabIndex = 119
        '
        'Span
        '
        Me.Span.AutoSize = True
        Me.Span.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Span.Location = New System.Drawing.Point(3, 2)
        Me.Span.Name = "Span"
        Me.Span.Size = New System.Drawing.Size(32, 13)
        Me.Span.TabIndex = 4
        Me.Span.Text = "Span"
        '
        'ChirpFreqSpan
        '
        Me.ChirpFreqSpan.AutoSize = True
        Me.ChirpFreqSpan.DigitsFrac = 3
        Me.ChirpFreqSpan.DigitsInt = 4
        Me.ChirpFreqSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ChirpFreqSpan.Location = New System.Drawing.Point(6, 16)
        Me.ChirpFreqSpan.MaxVal = 9999.999R
        Me.ChirpFreqSpan.MinStep = 0.0R
        Me.ChirpFreqSpan.MinVal = 0.0R
        Me.ChirpFreqSpan.Name = "ChirpFreqSpan"
        Me.ChirpFreqSpan.ShowUnit = True
        Me.ChirpFreqSpan.Size = New System.Drawing.Size(247, 82)
        Me.ChirpFreqSpan.TabIndex = 3
        Me.ChirpFreqSpan.UnitLabel = "MHz"
        '
        'chirpPanelTime
        '
        Me.chirpPanelTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chirpPanelTime.Controls.Add(Me.Label41)
        Me.chirpPanelTime.Controls.Add(Me.ChirpSweTime)
        Me.chirpPanelTime.Location = New System.Drawing.Point(310, 4)
        Me.chirpPanelTime.Name = "chirpPanelTime"
        Me.chirpPanelTime.Size = New System.Drawing.Size(366, 101)
        Me.chirpPanelTime.TabIndex = 118
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(3, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(57, 13)
        Me.Label41.TabIndex = 19
        Me.Label41.Text = "Chirp Time"
        '
        'ChirpSweTime
        '
        Me.ChirpSweTime.DigitsFrac = 6
        Me.ChirpSweTime.DigitsInt = 5
        Me.ChirpSweTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ChirpSweTime.Location = New System.Drawing.Point(6, 16)
        Me.ChirpSweTime.MaxVal = 99999.999999R
        Me.ChirpSweTime.MinStep = 0.0R
        Me.ChirpSweTime.MinVal = 0.000001R
        Me.ChirpSweTime.Name = "ChirpSweTime"
        Me.ChirpSweTime.ShowUnit = True
        Me.ChirpSweTime.Size = New System.Drawing.Size(344, 82)
        Me.ChirpSweTime.TabIndex = 18
        Me.ChirpSweTime.UnitLabel = "ms"
        '
        'btnRFOnOff9
        '
        Me.btnRFOnOff9.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff9.Location = New System.Drawing.Point(542, 230)
        Me.btnRFOnOff9.Name = "btnRFOnOff9"
        Me.btnRFOnOff9.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff9.TabIndex = 117
        Me.btnRFOnOff9.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff9, "Turns RF ON/OFF.")
        Me.btnRFOnOff9.UseVisualStyleBackColor = False
        '
        'btnChirpStart
        '
        Me.btnChirpStart.BackColor = System.Drawing.Color.OrangeRed
        Me.btnChirpStart.Location = New System.Drawing.Point(437, 243)
        Me.btnChirpStart.Name = "btnChirpStart"
        Me.btnChirpStart.Size = New System.Drawing.Size(76, 42)
        Me.btnChirpStart.TabIndex = 12
        Me.btnChirpStart.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnChirpStart, "Start/Stop Chirps")
        Me.btnChirpStart.UseVisualStyleBackColor = False
        '
        'tbVOR
        '
        Me.tbVOR.Controls.Add(Me.Panel3)
        Me.tbVOR.Controls.Add(Me.btnRFOnOff6)
        Me.tbVOR.Controls.Add(Me.btnVORstart)
        Me.tbVOR.Controls.Add(Me.GroupBox18)
        Me.tbVOR.Location = New System.Drawing.Point(4, 25)
        Me.tbVOR.Name = "tbVOR"
        Me.tbVOR.Padding = New System.Windows.Forms.Padding(3)
        Me.tbVOR.Size = New System.Drawing.Size(708, 305)
        Me.tbVOR.TabIndex = 2
        Me.tbVOR.Text = "VOR"
        Me.tbVOR.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label58)
        Me.Panel3.Controls.Add(Me.btn_vor_id_send)
        Me.Panel3.Controls.Add(Me.gb_vor_rep_mode)
        Me.Panel3.Controls.Add(Me.GroupBox9)
        Me.Panel3.Controls.Add(Me.id_string)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.Apc_VorBear)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Apc_VorAm1)
        Me.Panel3.Controls.Add(Me.Apc_VorAm0)
        Me.Panel3.Controls.Add(Me.Apc_VorFm)
        Me.Panel3.Location = New System.Drawing.Point(7, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(401, 253)
        Me.Panel3.TabIndex = 131
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(281, 104)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(18, 13)
        Me.Label58.TabIndex = 142
        Me.Label58.Text = "ID"
        '
        'btn_vor_id_send
        '
        Me.btn_vor_id_send.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_vor_id_send.Location = New System.Drawing.Point(328, 120)
        Me.btn_vor_id_send.Name = "btn_vor_id_send"
        Me.btn_vor_id_send.Size = New System.Drawing.Size(44, 21)
        Me.btn_vor_id_send.TabIndex = 140
        Me.btn_vor_id_send.Text = "Send"
        Me.btn_vor_id_send.UseVisualStyleBackColor = True
        '
        'gb_vor_rep_mode
        '
        Me.gb_vor_rep_mode.Controls.Add(Me.rb_vor_mode_periodic)
        Me.gb_vor_rep_mode.Controls.Add(Me.rb_vor_mode_continuous)
        Me.gb_vor_rep_mode.Controls.Add(Me.Label26)
        Me.gb_vor_rep_mode.Location = New System.Drawing.Point(280, 169)
        Me.gb_vor_rep_mode.Name = "gb_vor_rep_mode"
        Me.gb_vor_rep_mode.Size = New System.Drawing.Size(104, 72)
        Me.gb_vor_rep_mode.TabIndex = 139
        Me.gb_vor_rep_mode.TabStop = False
        '
        'rb_vor_mode_periodic
        '
        Me.rb_vor_mode_periodic.AutoSize = True
        Me.rb_vor_mode_periodic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_vor_mode_periodic.Location = New System.Drawing.Point(4, 22)
        Me.rb_vor_mode_periodic.Name = "rb_vor_mode_periodic"
        Me.rb_vor_mode_periodic.Size = New System.Drawing.Size(63, 17)
        Me.rb_vor_mode_periodic.TabIndex = 135
        Me.rb_vor_mode_periodic.TabStop = True
        Me.rb_vor_mode_periodic.Text = "Periodic"
        Me.rb_vor_mode_periodic.UseVisualStyleBackColor = True
        '
        'rb_vor_mode_continuous
        '
        Me.rb_vor_mode_continuous.AutoSize = True
        Me.rb_vor_mode_continuous.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_vor_mode_continuous.Location = New System.Drawing.Point(4, 43)
        Me.rb_vor_mode_continuous.Name = "rb_vor_mode_continuous"
        Me.rb_vor_mode_continuous.Size = New System.Drawing.Size(78, 17)
        Me.rb_vor_mode_continuous.TabIndex = 136
        Me.rb_vor_mode_continuous.TabStop = True
        Me.rb_vor_mode_continuous.Text = "Continuous"
        Me.rb_vor_mode_continuous.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(0, -2)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(85, 13)
        Me.Label26.TabIndex = 131
        Me.Label26.Text = "Repetition Mode"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.rb_vor_id_on)
        Me.GroupBox9.Controls.Add(Me.rb_vor_id_off)
        Me.GroupBox9.Controls.Add(Me.Label20)
        Me.GroupBox9.Location = New System.Drawing.Point(274, 33)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(86, 61)
        Me.GroupBox9.TabIndex = 138
        Me.GroupBox9.TabStop = False
        '
        'rb_vor_id_on
        '
        Me.rb_vor_id_on.AutoSize = True
        Me.rb_vor_id_on.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_vor_id_on.Location = New System.Drawing.Point(8, 17)
        Me.rb_vor_id_on.Name = "rb_vor_id_on"
        Me.rb_vor_id_on.Size = New System.Drawing.Size(39, 17)
        Me.rb_vor_id_on.TabIndex = 133
        Me.rb_vor_id_on.TabStop = True
        Me.rb_vor_id_on.Text = "On"
        Me.rb_vor_id_on.UseVisualStyleBackColor = True
        '
        'rb_vor_id_off
        '
        Me.rb_vor_id_off.AutoSize = True
        Me.rb_vor_id_off.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_vor_id_off.Location = New System.Drawing.Point(8, 34)
        Me.rb_vor_id_off.Name = "rb_vor_id_off"
        Me.rb_vor_id_off.Size = New System.Drawing.Size(39, 17)
        Me.rb_vor_id_off.TabIndex = 134
        Me.rb_vor_id_off.TabStop = True
        Me.rb_vor_id_off.Text = "Off"
        Me.rb_vor_id_off.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 13)
        Me.Label20.TabIndex = 130
        Me.Label20.Text = "Identification"
        '
        'id_string
        '
        Me.id_string.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.id_string.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_string.Location = New System.Drawing.Point(280, 120)
        Me.id_string.MaxLength = 4
        Me.id_string.Name = "id_string"
        Me.id_string.Size = New System.Drawing.Size(48, 20)
        Me.id_string.TabIndex = 137
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(144, 18)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(51, 13)
        Me.Label31.TabIndex = 127
        Me.Label31.Text = "FM Index"
        '
        'Apc_VorBear
        '
        Me.Apc_VorBear.DigitGroup = True
        Me.Apc_VorBear.DigitsInt = 3
        Me.Apc_VorBear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_VorBear.Location = New System.Drawing.Point(6, 34)
        Me.Apc_VorBear.MaxVal = 360.0R
        Me.Apc_VorBear.MinStep = 1.0R
        Me.Apc_VorBear.MinVal = 0.0R
        Me.Apc_VorBear.Name = "Apc_VorBear"
        Me.Apc_VorBear.ShowUnit = True
        Me.Apc_VorBear.Size = New System.Drawing.Size(111, 82)
        Me.Apc_VorBear.TabIndex = 128
        Me.Apc_VorBear.UnitLabel = "Deg"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(144, 133)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(98, 13)
        Me.Label30.TabIndex = 125
        Me.Label30.Text = "9960 Hz AM Depth"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(4, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(43, 13)
        Me.Label33.TabIndex = 129
        Me.Label33.Text = "Bearing"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 133)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(86, 13)
        Me.Label28.TabIndex = 123
        Me.Label28.Text = "30 Hz AM Depth"
        '
        'Apc_VorAm1
        '
        Me.Apc_VorAm1.DigitGroup = True
        Me.Apc_VorAm1.DigitsFrac = 1
        Me.Apc_VorAm1.DigitsInt = 2
        Me.Apc_VorAm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_VorAm1.Location = New System.Drawing.Point(147, 159)
        Me.Apc_VorAm1.MaxVal = 40.0R
        Me.Apc_VorAm1.MinStep = 0.1R
        Me.Apc_VorAm1.MinVal = 20.0R
        Me.Apc_VorAm1.Name = "Apc_VorAm1"
        Me.Apc_VorAm1.ShowUnit = True
        Me.Apc_VorAm1.Size = New System.Drawing.Size(115, 82)
        Me.Apc_VorAm1.TabIndex = 124
        Me.Apc_VorAm1.UnitLabel = "%"
        '
        'Apc_VorAm0
        '
        Me.Apc_VorAm0.DigitGroup = True
        Me.Apc_VorAm0.DigitsFrac = 1
        Me.Apc_VorAm0.DigitsInt = 2
        Me.Apc_VorAm0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_VorAm0.Location = New System.Drawing.Point(7, 159)
        Me.Apc_VorAm0.MaxVal = 40.0R
        Me.Apc_VorAm0.MinStep = 0.1R
        Me.Apc_VorAm0.MinVal = 20.0R
        Me.Apc_VorAm0.Name = "Apc_VorAm0"
        Me.Apc_VorAm0.ShowUnit = True
        Me.Apc_VorAm0.Size = New System.Drawing.Size(115, 82)
        Me.Apc_VorAm0.TabIndex = 120
        Me.Apc_VorAm0.UnitLabel = "%"
        '
        'Apc_VorFm
        '
        Me.Apc_VorFm.DigitGroup = True
        Me.Apc_VorFm.DigitsFrac = 1
        Me.Apc_VorFm.DigitsInt = 2
        Me.Apc_VorFm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_VorFm.Location = New System.Drawing.Point(147, 34)
        Me.Apc_VorFm.MaxVal = 17.0R
        Me.Apc_VorFm.MinStep = 0.1R
        Me.Apc_VorFm.MinVal = 15.0R
        Me.Apc_VorFm.Name = "Apc_VorFm"
        Me.Apc_VorFm.ShowUnit = True
        Me.Apc_VorFm.Size = New System.Drawing.Size(100, 82)
        Me.Apc_VorFm.TabIndex = 126
        Me.Apc_VorFm.UnitLabel = Nothing
        '
        'btnRFOnOff6
        '
        Me.btnRFOnOff6.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff6.Location = New System.Drawing.Point(532, 234)
        Me.btnRFOnOff6.Name = "btnRFOnOff6"
        Me.btnRFOnOff6.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff6.TabIndex = 130
        Me.btnRFOnOff6.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff6, "Turns RF ON/OFF.")
        Me.btnRFOnOff6.UseVisualStyleBackColor = False
        '
        'btnVORstart
        '
        Me.btnVORstart.BackColor = System.Drawing.Color.OrangeRed
        Me.btnVORstart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnVORstart.Location = New System.Drawing.Point(427, 247)
        Me.btnVORstart.Name = "btnVORstart"
        Me.btnVORstart.Size = New System.Drawing.Size(76, 42)
        Me.btnVORstart.TabIndex = 128
        Me.btnVORstart.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnVORstart, "Perform VOR test")
        Me.btnVORstart.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.rbVorTest2)
        Me.GroupBox18.Controls.Add(Me.rbVorTest1)
        Me.GroupBox18.Controls.Add(Me.rbVorWest)
        Me.GroupBox18.Controls.Add(Me.rbVorEast)
        Me.GroupBox18.Controls.Add(Me.rbVorSouth)
        Me.GroupBox18.Controls.Add(Me.rbVorMan)
        Me.GroupBox18.Controls.Add(Me.rbVorNorth)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(433, 6)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(162, 212)
        Me.GroupBox18.TabIndex = 122
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Mode"
        '
        'rbVorTest2
        '
        Me.rbVorTest2.AutoSize = True
        Me.rbVorTest2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbVorTest2.Location = New System.Drawing.Point(6, 89)
        Me.rbVorTest2.Name = "rbVorTest2"
        Me.rbVorTest2.Size = New System.Drawing.Size(110, 17)
        Me.rbVorTest2.TabIndex = 127
        Me.rbVorTest2.Text = "Modulation Test 2"
        Me.rbVorTest2.UseVisualStyleBackColor = True
        '
        'rbVorTest1
        '
        Me.rbVorTest1.AutoSize = True
        Me.rbVorTest1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbVorTest1.Location = New System.Drawing.Point(6, 66)
        Me.rbVorTest1.Name = "rbVorTest1"
        Me.rbVorTest1.Size = New System.Drawing.Size(110, 17)
        Me.rbVorTest1.TabIndex = 126
        Me.rbVorTest1.Text = "Modulation Test 1"
        Me.rbVorTest1.UseVisualStyleBackColor = True
        '
        'rbVorWest
        '
        Me.rbVorWest.AutoSize = True
        Me.rbVorWest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbVorWest.Location = New System.Drawing.Point(6, 179)
        Me.rbVorWest.Name = "rbVorWest"
        Me.rbVorWest.Size = New System.Drawing.Size(120, 17)
        Me.rbVorWest.TabIndex = 125
        Me.rbVorWest.Text = "270° (Bearing West)"
        Me.rbVorWest.UseVisualStyleBackColor = True
        '
        'rbVorEast
        '
        Me.rbVorEast.AutoSize = True
        Me.rbVorEast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbVorEast.Location = New System.Drawing.Point(6, 156)
        Me.rbVorEast.Name = "rbVorEast"
        Me.rbVorEast.Size = New System.Drawing.Size(110, 17)
        Me.rbVorEast.TabIndex = 124
        Me.rbVorEast.Text = "90° (Bearing East)"
        Me.rbVorEast.UseVisualStyleBackColor = True
        '
        'rbVorSouth
        '
        Me.rbVorSouth.AutoSize = True
        Me.rbVorSouth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbVorSouth.Location = New System.Drawing.Point(6, 133)
        Me.rbVorSouth.Name = "rbVorSouth"
        Me.rbVorSouth.Size = New System.Drawing.Size(123, 17)
        Me.rbVorSouth.TabIndex = 123
        Me.rbVorSouth.Text = "180° (Bearing South)"
    End Sub

End Class
