Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.tbTrigger.Controls.Add(Me.groupbox_trigger_output_polarity)
        Me.tbTrigger.Controls.Add(Me.GroupBox15)
        Me.tbTrigger.Controls.Add(Me.groupbox_trigger_output)
        Me.tbTrigger.Controls.Add(Me.GroupBox5)
        Me.tbTrigger.Controls.Add(Me.GroupBox3)
        Me.tbTrigger.Controls.Add(Me.groupbox_trigger_edge)
        Me.tbTrigger.Controls.Add(Me.GroupBox1)
        Me.tbTrigger.Location = New System.Drawing.Point(4, 25)
        Me.tbTrigger.Name = "tbTrigger"
        Me.tbTrigger.Size = New System.Drawing.Size(999, 377)
        Me.tbTrigger.TabIndex = 6
        Me.tbTrigger.Text = "TRIGGER"
        Me.tbTrigger.UseVisualStyleBackColor = True
        '
        'groupbox_trigger_output_polarity
        '
        Me.groupbox_trigger_output_polarity.Controls.Add(Me.trigger_outp_polarity_inverted)
        Me.groupbox_trigger_output_polarity.Controls.Add(Me.trigger_outp_polarity_normal)
        Me.groupbox_trigger_output_polarity.Location = New System.Drawing.Point(301, 283)
        Me.groupbox_trigger_output_polarity.Name = "groupbox_trigger_output_polarity"
        Me.groupbox_trigger_output_polarity.Size = New System.Drawing.Size(299, 43)
        Me.groupbox_trigger_output_polarity.TabIndex = 9
        Me.groupbox_trigger_output_polarity.TabStop = False
        Me.groupbox_trigger_output_polarity.Text = "Trigger Output Polarity"
        '
        'trigger_outp_polarity_inverted
        '
        Me.trigger_outp_polarity_inverted.AutoSize = True
        Me.trigger_outp_polarity_inverted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trigger_outp_polarity_inverted.Location = New System.Drawing.Point(88, 21)
        Me.trigger_outp_polarity_inverted.Name = "trigger_outp_polarity_inverted"
        Me.trigger_outp_polarity_inverted.Size = New System.Drawing.Size(64, 17)
        Me.trigger_outp_polarity_inverted.TabIndex = 6
        Me.trigger_outp_polarity_inverted.TabStop = True
        Me.trigger_outp_polarity_inverted.Text = "Inverted"
        Me.trigger_outp_polarity_inverted.UseVisualStyleBackColor = True
        '
        'trigger_outp_polarity_normal
        '
        Me.trigger_outp_polarity_normal.AutoSize = True
        Me.trigger_outp_polarity_normal.Checked = True
        Me.trigger_outp_polarity_normal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.trigger_outp_polarity_normal.Location = New System.Drawing.Point(6, 21)
        Me.trigger_outp_polarity_normal.Name = "trigger_outp_polarity_normal"
        Me.trigger_outp_polarity_normal.Size = New System.Drawing.Size(58, 17)
        Me.trigger_outp_polarity_normal.TabIndex = 4
        Me.trigger_outp_polarity_normal.TabStop = True
        Me.trigger_outp_polarity_normal.Text = "Normal"
        Me.trigger_outp_polarity_normal.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.triggerFreqCWCheckbox)
        Me.GroupBox15.Location = New System.Drawing.Point(8, 283)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(287, 43)
        Me.GroupBox15.TabIndex = 8
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Trigger CW"
        '
        'triggerFreqCWCheckbox
        '
        Me.triggerFreqCWCheckbox.AutoSize = True
        Me.triggerFreqCWCheckbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.triggerFreqCWCheckbox.Location = New System.Drawing.Point(6, 21)
        Me.triggerFreqCWCheckbox.Name = "triggerFreqCWCheckbox"
        Me.triggerFreqCWCheckbox.Size = New System.Drawing.Size(156, 17)
        Me.triggerFreqCWCheckbox.TabIndex = 0
        Me.triggerFreqCWCheckbox.Text = "Use trigger to set frequency"
        Me.triggerFreqCWCheckbox.UseVisualStyleBackColor = True
        '
        'groupbox_trigger_output
        '
        Me.groupbox_trigger_output.Controls.Add(Me.rbTrigOutVal)
        Me.groupbox_trigger_output.Controls.Add(Me.rbTrigOutPoin)
        Me.groupbox_trigger_output.Controls.Add(Me.rbTrigOutGate)
        Me.groupbox_trigger_output.Controls.Add(Me.rbTrigOutNorm)
        Me.groupbox_trigger_output.Location = New System.Drawing.Point(301, 219)
        Me.groupbox_trigger_output.Name = "groupbox_trigger_output"
        Me.groupbox_trigger_output.Size = New System.Drawing.Size(299, 64)
        Me.groupbox_trigger_output.TabIndex = 8
        Me.groupbox_trigger_output.TabStop = False
        Me.groupbox_trigger_output.Text = "Trigger Output"
        '
        'rbTrigOutVal
        '
        Me.rbTrigOutVal.AutoSize = True
        Me.rbTrigOutVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTrigOutVal.Location = New System.Drawing.Point(87, 41)
        Me.rbTrigOutVal.Name = "rbTrigOutVal"
        Me.rbTrigOutVal.Size = New System.Drawing.Size(48, 17)
        Me.rbTrigOutVal.TabIndex = 7
        Me.rbTrigOutVal.TabStop = True
        Me.rbTrigOutVal.Text = "Valid"
        Me.rbTrigOutVal.UseVisualStyleBackColor = True
        '
        'rbTrigOutPoin
        '
        Me.rbTrigOutPoin.AutoSize = True
        Me.rbTrigOutPoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTrigOutPoin.Location = New System.Drawing.Point(88, 21)
        Me.rbTrigOutPoin.Name = "rbTrigOutPoin"
        Me.rbTrigOutPoin.Size = New System.Drawing.Size(49, 17)
        Me.rbTrigOutPoin.TabIndex = 6
        Me.rbTrigOutPoin.TabStop = True
        Me.rbTrigOutPoin.Text = "Point"
        Me.rbTrigOutPoin.UseVisualStyleBackColor = True
        '
        'rbTrigOutGate
        '
        Me.rbTrigOutGate.AutoSize = True
        Me.rbTrigOutGate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigOutGate.Location = New System.Drawing.Point(6, 41)
        Me.rbTrigOutGate.Name = "rbTrigOutGate"
        Me.rbTrigOutGate.Size = New System.Drawing.Size(54, 17)
        Me.rbTrigOutGate.TabIndex = 5
        Me.rbTrigOutGate.Text = "Gated"
        Me.rbTrigOutGate.UseVisualStyleBackColor = True
        '
        'rbTrigOutNorm
        '
        Me.rbTrigOutNorm.AutoSize = True
        Me.rbTrigOutNorm.Checked = True
        Me.rbTrigOutNorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigOutNorm.Location = New System.Drawing.Point(6, 21)
        Me.rbTrigOutNorm.Name = "rbTrigOutNorm"
        Me.rbTrigOutNorm.Size = New System.Drawing.Size(58, 17)
        Me.rbTrigOutNorm.TabIndex = 4
        Me.rbTrigOutNorm.TabStop = True
        Me.rbTrigOutNorm.Text = "Normal"
        Me.rbTrigOutNorm.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.event_counter_groupbox)
        Me.GroupBox5.Controls.Add(Me.rbTrigTypeGate)
        Me.GroupBox5.Controls.Add(Me.btnTrigApply)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.tbTrigDel)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.rbTrigTypePoin)
        Me.GroupBox5.Controls.Add(Me.rbTrigTypeNorm)
        Me.GroupBox5.Location = New System.Drawing.Point(301, 15)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(299, 198)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Trigger Parameter"
        '
        'event_counter_groupbox
        '
        Me.event_counter_groupbox.Controls.Add(Me.Label3)
        Me.event_counter_groupbox.Controls.Add(Me.trigger_use_every_label)
        Me.event_counter_groupbox.Controls.Add(Me.tbTrigECO)
        Me.event_counter_groupbox.Location = New System.Drawing.Point(8, 90)
        Me.event_counter_groupbox.Name = "event_counter_groupbox"
        Me.event_counter_groupbox.Size = New System.Drawing.Size(237, 42)
        Me.event_counter_groupbox.TabIndex = 9
        Me.event_counter_groupbox.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(136, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 28)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(1...255) event"
        '
        'trigger_use_every_label
        '
        Me.trigger_use_every_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.trigger_use_every_label.Location = New System.Drawing.Point(2, 10)
        Me.trigger_use_every_label.Name = "trigger_use_every_label"
        Me.trigger_use_every_label.Size = New System.Drawing.Size(84, 28)
        Me.trigger_use_every_label.TabIndex = 4
        Me.trigger_use_every_label.Text = "Use every"
        '
        'tbTrigECO
        '
        Me.tbTrigECO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbTrigECO.Location = New System.Drawing.Point(87, 10)
        Me.tbTrigECO.Name = "tbTrigECO"
        Me.tbTrigECO.Size = New System.Drawing.Size(40, 20)
        Me.tbTrigECO.TabIndex = 5
        Me.tbTrigECO.Text = "1"
        '
        'rbTrigTypeGate
        '
        Me.rbTrigTypeGate.AutoSize = True
        Me.rbTrigTypeGate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigTypeGate.Location = New System.Drawing.Point(6, 73)
        Me.rbTrigTypeGate.Name = "rbTrigTypeGate"
        Me.rbTrigTypeGate.Size = New System.Drawing.Size(152, 17)
        Me.rbTrigTypeGate.TabIndex = 11
        Me.rbTrigTypeGate.Text = "Gated (TRIG:TYPE GATE)"
        Me.rbTrigTypeGate.UseVisualStyleBackColor = True
        '
        'btnTrigApply
        '
        Me.btnTrigApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnTrigApply.Location = New System.Drawing.Point(9, 163)
        Me.btnTrigApply.Name = "btnTrigApply"
        Me.btnTrigApply.Size = New System.Drawing.Size(75, 23)
        Me.btnTrigApply.TabIndex = 10
        Me.btnTrigApply.Text = "Apply"
        Me.btnTrigApply.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(179, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "us"
        '
        'tbTrigDel
        '
        Me.tbTrigDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbTrigDel.Location = New System.Drawing.Point(119, 137)
        Me.tbTrigDel.Name = "tbTrigDel"
        Me.tbTrigDel.Size = New System.Drawing.Size(48, 20)
        Me.tbTrigDel.TabIndex = 8
        Me.tbTrigDel.Text = "0"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(6, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 25)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "delay trigger by"
        '
        'rbTrigTypePoin
        '
        Me.rbTrigTypePoin.AutoSize = True
        Me.rbTrigTypePoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigTypePoin.Location = New System.Drawing.Point(6, 50)
        Me.rbTrigTypePoin.Name = "rbTrigTypePoin"
        Me.rbTrigTypePoin.Size = New System.Drawing.Size(215, 17)
        Me.rbTrigTypePoin.TabIndex = 1
        Me.rbTrigTypePoin.Text = "Execute single entry (TRIG:TYPE POIN)"
        Me.rbTrigTypePoin.UseVisualStyleBackColor = True
        '
        'rbTrigTypeNorm
        '
        Me.rbTrigTypeNorm.AutoSize = True
        Me.rbTrigTypeNorm.Checked = True
        Me.rbTrigTypeNorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigTypeNorm.Location = New System.Drawing.Point(6, 27)
        Me.rbTrigTypeNorm.Name = "rbTrigTypeNorm"
        Me.rbTrigTypeNorm.Size = New System.Drawing.Size(227, 17)
        Me.rbTrigTypeNorm.TabIndex = 0
        Me.rbTrigTypeNorm.TabStop = True
        Me.rbTrigTypeNorm.Text = "Execute complete list (TRIG:TYPE NORM)"
        Me.rbTrigTypeNorm.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnTrig)
        Me.GroupBox3.Controls.Add(Me.rbTrigSourBus)
        Me.GroupBox3.Controls.Add(Me.rbTrigSourImm)
        Me.GroupBox3.Controls.Add(Me.rbTrigSourExt1)
        Me.GroupBox3.Controls.Add(Me.rbTrigSourExt2)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 103)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(287, 110)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Trigger Source"
        '
        'btnTrig
        '
        Me.btnTrig.Enabled = False
        Me.btnTrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnTrig.Location = New System.Drawing.Point(196, 61)
        Me.btnTrig.Name = "btnTrig"
        Me.btnTrig.Size = New System.Drawing.Size(75, 23)
        Me.btnTrig.TabIndex = 8
        Me.btnTrig.Text = "Trigger"
        Me.btnTrig.UseVisualStyleBackColor = True
        '
        'rbTrigSourBus
        '
        Me.rbTrigSourBus.AutoSize = True
        Me.rbTrigSourBus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSourBus.Location = New System.Drawing.Point(6, 64)
        Me.rbTrigSourBus.Name = "rbTrigSourBus"
        Me.rbTrigSourBus.Size = New System.Drawing.Size(113, 17)
        Me.rbTrigSourBus.TabIndex = 7
        Me.rbTrigSourBus.Text = "LAN Trigger (BUS)"
        Me.rbTrigSourBus.UseVisualStyleBackColor = True
        '
        'rbTrigSourImm
        '
        Me.rbTrigSourImm.AutoSize = True
        Me.rbTrigSourImm.Checked = True
        Me.rbTrigSourImm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSourImm.Location = New System.Drawing.Point(6, 21)
        Me.rbTrigSourImm.Name = "rbTrigSourImm"
        Me.rbTrigSourImm.Size = New System.Drawing.Size(98, 17)
        Me.rbTrigSourImm.TabIndex = 4
        Me.rbTrigSourImm.TabStop = True
        Me.rbTrigSourImm.Text = "Off (IMMediate)"
        Me.rbTrigSourImm.UseVisualStyleBackColor = True
        '
        'rbTrigSourExt1
        '
        Me.rbTrigSourExt1.AutoSize = True
        Me.rbTrigSourExt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSourExt1.Location = New System.Drawing.Point(6, 87)
        Me.rbTrigSourExt1.Name = "rbTrigSourExt1"
        Me.rbTrigSourExt1.Size = New System.Drawing.Size(152, 17)
        Me.rbTrigSourExt1.TabIndex = 3
        Me.rbTrigSourExt1.Text = "External Trigger (EXTernal)"
        Me.rbTrigSourExt1.UseVisualStyleBackColor = True
        '
        'rbTrigSourExt2
        '
        Me.rbTrigSourExt2.AutoSize = True
        Me.rbTrigSourExt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSourExt2.Location = New System.Drawing.Point(6, 44)
        Me.rbTrigSourExt2.Name = "rbTrigSourExt2"
        Me.rbTrigSourExt2.Size = New System.Drawing.Size(157, 17)
        Me.rbTrigSourExt2.TabIndex = 0
        Me.rbTrigSourExt2.Text = "RF on/off pushbutton (KEY)"
        Me.rbTrigSourExt2.UseVisualStyleBackColor = True
        '
        'groupbox_trigger_edge
        '
        Me.groupbox_trigger_edge.Controls.Add(Me.rbTrigSlopNp)
        Me.groupbox_trigger_edge.Controls.Add(Me.rbTrigSlopPn)
        Me.groupbox_trigger_edge.Controls.Add(Me.rbTrigSlopNeg)
        Me.groupbox_trigger_edge.Controls.Add(Me.rbTrigSlopPos)
        Me.groupbox_trigger_edge.Location = New System.Drawing.Point(8, 219)
        Me.groupbox_trigger_edge.Name = "groupbox_trigger_edge"
        Me.groupbox_trigger_edge.Size = New System.Drawing.Size(287, 64)
        Me.groupbox_trigger_edge.TabIndex = 6
        Me.groupbox_trigger_edge.TabStop = False
        Me.groupbox_trigger_edge.Text = "Trigger Edge"
        '
        'rbTrigSlopNp
        '
        Me.rbTrigSlopNp.AutoSize = True
        Me.rbTrigSlopNp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTrigSlopNp.Location = New System.Drawing.Point(88, 41)
        Me.rbTrigSlopNp.Name = "rbTrigSlopNp"
        Me.rbTrigSlopNp.Size = New System.Drawing.Size(112, 17)
        Me.rbTrigSlopNp.TabIndex = 7
        Me.rbTrigSlopNp.TabStop = True
        Me.rbTrigSlopNp.Text = "both, negative first"
        Me.rbTrigSlopNp.UseVisualStyleBackColor = True
        '
        'rbTrigSlopPn
        '
        Me.rbTrigSlopPn.AutoSize = True
        Me.rbTrigSlopPn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTrigSlopPn.Location = New System.Drawing.Point(88, 21)
        Me.rbTrigSlopPn.Name = "rbTrigSlopPn"
        Me.rbTrigSlopPn.Size = New System.Drawing.Size(107, 17)
        Me.rbTrigSlopPn.TabIndex = 6
        Me.rbTrigSlopPn.TabStop = True
        Me.rbTrigSlopPn.Text = "both, positive first"
        Me.rbTrigSlopPn.UseVisualStyleBackColor = True
        '
        'rbTrigSlopNeg
        '
        Me.rbTrigSlopNeg.AutoSize = True
        Me.rbTrigSlopNeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSlopNeg.Location = New System.Drawing.Point(6, 41)
        Me.rbTrigSlopNeg.Name = "rbTrigSlopNeg"
        Me.rbTrigSlopNeg.Size = New System.Drawing.Size(52, 17)
        Me.rbTrigSlopNeg.TabIndex = 5
        Me.rbTrigSlopNeg.Text = "falling"
        Me.rbTrigSlopNeg.UseVisualStyleBackColor = True
        '
        'rbTrigSlopPos
        '
        Me.rbTrigSlopPos.AutoSize = True
        Me.rbTrigSlopPos.Checked = True
        Me.rbTrigSlopPos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSlopPos.Location = New System.Drawing.Point(6, 21)
        Me.rbTrigSlopPos.Name = "rbTrigSlopPos"
        Me.rbTrigSlopPos.Size = New System.Drawing.Size(49, 17)
        Me.rbTrigSlopPos.TabIndex = 4
        Me.rbTrigSlopPos.TabStop = True
        Me.rbTrigSlopPos.Text = "rising"
        Me.rbTrigSlopPos.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnInitImm)
        Me.GroupBox1.Controls.Add(Me.rbTrigContOn)
        Me.GroupBox1.Controls.Add(Me.rbTrigContOff)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(287, 82)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Trigger Mode"
        '
        'btnInitImm
        '
        Me.btnInitImm.Enabled = False
        Me.btnInitImm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnInitImm.Location = New System.Drawing.Point(196, 18)
        Me.btnInitImm.Name = "btnInitImm"
        Me.btnInitImm.Size = New System.Drawing.Size(75, 23)
        Me.btnInitImm.TabIndex = 7
        Me.btnInitImm.Text = "Arm"
        Me.btnInitImm.UseVisualStyleBackColor = True
        '
        'rbTrigContOn
        '
        Me.rbTrigContOn.AutoSize = True
        Me.rbTrigContOn.Checked = True
        Me.rbTrigContOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigContOn.Location = New System.Drawing.Point(6, 51)
        Me.rbTrigContOn.Name = "rbTrigContOn"
        Me.rbTrigContOn.Size = New System.Drawing.Size(142, 17)
        Me.rbTrigContOn.TabIndex = 6
        Me.rbTrigContOn.TabStop = True
        Me.rbTrigContOn.Text = "Repeat (INIT:CONT ON)"
        Me.rbTrigContOn.UseVisualStyleBackColor = True
        '
        'rbTrigContOff
        '
        Me.rbTrigContOff.AutoSize = True
        Me.rbTrigContOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigContOff.Location = New System.Drawing.Point(6, 21)
        Me.rbTrigContOff.Name = "rbTrigContOff"
        Me.rbTrigContOff.Size = New System.Drawing.Size(140, 17)
        Me.rbTrigContOff.TabIndex = 5
        Me.rbTrigContOff.TabStop = True
        Me.rbTrigContOff.Text = "Single (INIT:CONT OFF)"
        Me.rbTrigContOff.UseVisualStyleBackColor = True
        '
        'tbLFO
        '
        Me.tbLFO.Controls.Add(Me.gbLfoSour)
        Me.tbLFO.Controls.Add(Me.gbLfoLfg)
        Me.tbLFO.Location = New System.Drawing.Point(4, 25)
        Me.tbLFO.Name = "tbLFO"
        Me.tbLFO.Padding = New System.Windows.Forms.Padding(3)
        Me.tbLFO.Size = New System.Drawing.Size(999, 377)
        Me.tbLFO.TabIndex = 8
        Me.tbLFO.Text = "LF OUT"
        Me.tbLFO.UseVisualStyleBackColor = True
        '
        'gbLfoSour
        '
        Me.gbLfoSour.Controls.Add(Me.btnLfoStat)
        Me.gbLfoSour.Controls.Add(Me.rbLfoSourLfg)
        Me.gbLfoSour.Controls.Add(Me.rbLfoSourTrig)
        Me.gbLfoSour.Controls.Add(Me.rbLfoSourPulm)
        Me.gbLfoSour.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.gbLfoSour.Location = New System.Drawing.Point(6, 6)
        Me.gbLfoSour.Name = "gbLfoSour"
        Me.gbLfoSour.Size = New System.Drawing.Size(274, 192)
        Me.gbLfoSour.TabIndex = 7
        Me.gbLfoSour.TabStop = False
        Me.gbLfoSour.Text = "LF Output"
        '
        'btnLfoStat
        '
        Me.btnLfoStat.BackColor = System.Drawing.Color.OrangeRed
        Me.btnLfoStat.Location = New System.Drawing.Point(151, 144)
        Me.btnLfoStat.Name = "btnLfoStat"
        Me.btnLfoStat.Size = New System.Drawing.Size(117, 42)
        Me.btnLfoStat.TabIndex = 119
        Me.btnLfoStat.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnLfoStat, "Start/Stop Pulse Modulation.")
        Me.btnLfoStat.UseVisualStyleBackColor = False
        '
        'rbLfoSourLfg
        '
        Me.rbLfoSourLfg.AutoSize = True
        Me.rbLfoSourLfg.Checked = True
        Me.rbLfoSourLfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoSourLfg.Location = New System.Drawing.Point(6, 76)
        Me.rbLfoSourLfg.Name = "rbLfoSourLfg"
        Me.rbLfoSourLfg.Size = New System.Drawing.Size(87, 17)
        Me.rbLfoSourLfg.TabIndex = 2
        Me.rbLfoSourLfg.TabStop = True
        Me.rbLfoSourLfg.Text = "LF Generator"
        Me.rbLfoSourLfg.UseVisualStyleBackColor = True
        '
        'rbLfoSourTrig
        '
        Me.rbLfoSourTrig.AutoSize = True
        Me.rbLfoSourTrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoSourTrig.Location = New System.Drawing.Point(6, 53)
        Me.rbLfoSourTrig.Name = "rbLfoSourTrig"
        Me.rbLfoSourTrig.Size = New System.Drawing.Size(71, 17)
        Me.rbLfoSourTrig.TabIndex = 1
        Me.rbLfoSourTrig.Text = "TRIG Out"
        Me.rbLfoSourTrig.UseVisualStyleBackColor = True
        '
        'rbLfoSourPulm
        '
        Me.rbLfoSourPulm.AutoSize = True
        Me.rbLfoSourPulm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoSourPulm.Location = New System.Drawing.Point(6, 30)
        Me.rbLfoSourPulm.Name = "rbLfoSourPulm"
        Me.rbLfoSourPulm.Size = New System.Drawing.Size(105, 17)
        Me.rbLfoSourPulm.TabIndex = 0
        Me.rbLfoSourPulm.Text = "PULM Video Out"
        Me.rbLfoSourPulm.UseVisualStyleBackColor = True
        '
        'gbLfoLfg
        '
        Me.gbLfoLfg.Controls.Add(Me.apLfoAmpl)
        Me.gbLfoLfg.Controls.Add(Me.apLfoFreq)
        Me.gbLfoLfg.Controls.Add(Me.rbLfoShapSqu)
        Me.gbLfoLfg.Controls.Add(Me.rbLfoShapTri)
        Me.gbLfoLfg.Controls.Add(Me.rbLfoShapSine)
        Me.gbLfoLfg.Controls.Add(Me.Label29)
        Me.gbLfoLfg.Controls.Add(Me.Label16)
        Me.gbLfoLfg.Controls.Add(Me.Label14)
        Me.gbLfoLfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.gbLfoLfg.Location = New System.Drawing.Point(286, 6)
        Me.gbLfoLfg.Name = "gbLfoLfg"
        Me.gbLfoLfg.Size = New System.Drawing.Size(236, 328)
        Me.gbLfoLfg.TabIndex = 6
        Me.gbLfoLfg.TabStop = False
        Me.gbLfoLfg.Text = "LF Generator"
        '
        'apLfoAmpl
        '
        Me.apLfoAmpl.DigitGroup = True
        Me.apLfoAmpl.DigitsFrac = 3
        Me.apLfoAmpl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apLfoAmpl.Location = New System.Drawing.Point(9, 149)
        Me.apLfoAmpl.MaxVal = 2.5R
        Me.apLfoAmpl.MinStep = 0.0R
        Me.apLfoAmpl.MinVal = 0.001R
        Me.apLfoAmpl.Name = "apLfoAmpl"
        Me.apLfoAmpl.ShowUnit = True
        Me.apLfoAmpl.Size = New System.Drawing.Size(148, 82)
        Me.apLfoAmpl.TabIndex = 12
        Me.apLfoAmpl.UnitLabel = "Vp"
        '
        'apLfoFreq
        '
        Me.apLfoFreq.DigitGroup = True
        Me.apLfoFreq.DigitsInt = 7
        Me.apLfoFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apLfoFreq.Location = New System.Drawing.Point(6, 48)
        Me.apLfoFreq.MaxVal = 5000000.0R
        Me.apLfoFreq.MinStep = 0.0R
        Me.apLfoFreq.MinVal = 10.0R
        Me.apLfoFreq.Name = "apLfoFreq"
        Me.apLfoFreq.ShowUnit = True
        Me.apLfoFreq.Size = New System.Drawing.Size(224, 82)
        Me.apLfoFreq.TabIndex = 11
        Me.apLfoFreq.UnitLabel = "Hz"
        '
        'rbLfoShapSqu
        '
        Me.rbLfoShapSqu.AutoSize = True
        Me.rbLfoShapSqu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoShapSqu.Location = New System.Drawing.Point(9, 301)
        Me.rbLfoShapSqu.Name = "rbLfoShapSqu"
        Me.rbLfoShapSqu.Size = New System.Drawing.Size(96, 17)
        Me.rbLfoShapSqu.TabIndex = 10
        Me.rbLfoShapSqu.TabStop = True
        Me.rbLfoShapSqu.Text = "Square (5 Vpp)"
        Me.rbLfoShapSqu.UseVisualStyleBackColor = True
        '
        'rbLfoShapTri
        '
        Me.rbLfoShapTri.AutoSize = True
        Me.rbLfoShapTri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoShapTri.Location = New System.Drawing.Point(9, 278)
        Me.rbLfoShapTri.Name = "rbLfoShapTri"
        Me.rbLfoShapTri.Size = New System.Drawing.Size(63, 17)
        Me.rbLfoShapTri.TabIndex = 9
        Me.rbLfoShapTri.TabStop = True
        Me.rbLfoShapTri.Text = "Triangle"
        Me.rbLfoShapTri.UseVisualStyleBackColor = True
        '
        'rbLfoShapSine
        '
        Me.rbLfoShapSine.AutoSize = True
        Me.rbLfoShapSine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoShapSine.Location = New System.Drawing.Point(9, 255)
        Me.rbLfoShapSine.Name = "rbLfoShapSine"
        Me.rbLfoShapSine.Size = New System.Drawing.Size(46, 17)
        Me.rbLfoShapSine.TabIndex = 8
        Me.rbLfoShapSine.TabStop = True
        Me.rbLfoShapSine.Text = "Sine"
        Me.rbLfoShapSine.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label29.Location = New System.Drawing.Point(6, 239)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "Shape"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label16.Location = New System.Drawing.Point(6, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Amplitude"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label14.Location = New System.Drawing.Point(6, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Frequency"
        '
        'TabPageDebug
        '
        Me.TabPageDebug.Controls.Add(Me.tCalibrateAndDebug)
        Me.TabPageDebug.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDebug.Name = "TabPageDebug"
        Me.TabPageDebug.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDebug.Size = New System.Drawing.Size(999, 377)
        Me.TabPageDebug.TabIndex = 7
        Me.TabPageDebug.Text = "X"
        Me.TabPageDebug.UseVisualStyleBackColor = True
        '
        'tCalibrateAndDebug
        '
        Me.tCalibrateAndDebug.Controls.Add(Me.tbXCalibrate)
        Me.tCalibrateAndDebug.Controls.Add(Me.tbXDebug)
        Me.tCalibrateAndDebug.Controls.Add(Me.tbXDebug2)
        Me.tCalibrateAndDebug.Controls.Add(Me.tbSerialNum)
        Me.tCalibrateAndDebug.Location = New System.Drawing.Point(0, 0)
        Me.tCalibrateAndDebug.Name = "tCalibrateAndDebug"
        Me.tCalibrateAndDebug.SelectedIndex = 0
        Me.tCalibrateAndDebug.Size = New System.Drawing.Size(682, 344)
        Me.tCalibrateAndDebug.TabIndex = 32
        '
        'tbXCalibrate
        '
        Me.tbXCalibrate.AutoScroll = True
        Me.tbXCalibrate.Controls.Add(Me.GroupBox14)
        Me.tbXCalibrate.Location = New System.Drawing.Point(4, 25)
        Me.tbXCalibrate.Name = "tbXCalibrate"
        Me.tbXCalibrate.Padding = New System.Windows.Forms.Padding(3)
        Me.tbXCalibrate.Size = New System.Drawing.Size(674, 315)
        Me.tbXCalibrate.TabIndex = 0
        Me.tbXCalibrate.Text = "X"
        Me.tbXCalibrate.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.btnCalUpload)
        Me.GroupBox14.Controls.Add(Me.btnAttCalUpload)
        Me.GroupBox14.Controls.Add(Me.btnSynthlutUpload)
        Me.GroupBox14.Location = New System.Drawing.Point(4, 17)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(158, 114)
        Me.GroupBox14.TabIndex = 30
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Advanced Settings"
        '
        'btnCalUpload
        '
        Me.btnCalUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnCalUpload.Location = New System.Drawing.Point(6, 36)
        Me.btnCalUpload.Name = "btnCalUpload"
        Me.btnCalUpload.Size = New System.Drawing.Size(146, 21)
        Me.btnCalUpload.TabIndex = 7
        Me.btnCalUpload.Text = "Upload Calibration Table"
        Me.btnCalUpload.UseVisualStyleBackColor = True
        '
        'btnAttCalUpload
        '
        Me.btnAttCalUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAttCalUpload.Location = New System.Drawing.Point(6, 62)
        Me.btnAttCalUpload.Name = "btnAttCalUpload"
        Me.btnAttCalUpload.Size = New System.Drawing.Size(146, 21)
        Me.btnAttCalUpload.TabIndex = 24
        Me.btnAttCalUpload.Text = "Upload Attenuation Table"
        Me.btnAttCalUpload.UseVisualStyleBackColor = True
        '
        'btnSynthlutUpload
        '
        Me.btnSynthlutUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSynthlutUpload.Location = New System.Drawing.Point(6, 88)
        Me.btnSynthlutUpload.Name = "btnSynthlutUpload"
        Me.btnSynthlutUpload.Size = New System.Drawing.Size(146, 21)
        Me.btnSynthlutUpload.TabIndex = 6
        Me.btnSynthlutUpload.Text = "Upload Synthesizer LUT"
        Me.btnSynthlutUpload.UseVisualStyleBackColor = True
        '
        'tbXDebug
        '
        Me.tbXDebug.Controls.Add(Me.lblAlcdacVal)
        Me.tbXDebug.Controls.Add(Me.lblTaxVal)
        Me.tbXDebug.Controls.Add(Me.lblctmp)
        Me.tbXDebug.Controls.Add(Me.btnSynthlutDownload)
        Me.tbXDebug.Controls.Add(Me.btnCalDownload)
        Me.tbXDebug.Controls.Add(Me.cbPollSystErr)
        Me.tbXDebug.Controls.Add(Me.GroupBox13)
        Me.tbXDebug.Controls.Add(Me.Button5)
        Me.tbXDebug.Controls.Add(Me.btnPowAlcDebug)
        Me.tbXDebug.Controls.Add(Me.GroupBox12)
        Me.tbXDebug.Controls.Add(Me.GroupBox11)
        Me.tbXDebug.Controls.Add(Me.lblADCVal)
        Me.tbXDebug.Controls.Add(Me.Label126)
        Me.tbXDebug.Controls.Add(Me.Label127)
        Me.tbXDebug.Controls.Add(Me.Label128)
        Me.tbXDebug.Controls.Add(Me.pbADCVal)
        Me.tbXDebug.Controls.Add(Me.btnFWPackage)
        Me.tbXDebug.Controls.Add(Me.btnRcmFwUpload)
        Me.tbXDebug.Controls.Add(Me.btnAvrFwUpload)
        Me.tbXDebug.Controls.Add(Me.GroupBox8)
        Me.tbXDebug.Location = New System.Drawing.Point(4, 25)
        Me.tbXDebug.Name = "tbXDebug"
        Me.tbXDebug.Padding = New System.Windows.Forms.Padding(3)
        Me.tbXDebug.Size = New System.Drawing.Size(674, 315)
        Me.tbXDebug.TabIndex = 2
        Me.tbXDebug.Text = "DEBUG"
        Me.tbXDebug.UseVisualStyleBackColor = True
        '
        'lblAlcdacVal
        '
        Me.lblAlcdacVal.AutoSize = True
        Me.lblAlcdacVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlcdacVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlcdacVal.Location = New System.Drawing.Point(534, 47)
        Me.lblAlcdacVal.Name = "lblAlcdacVal"
        Me.lblAlcdacVal.Size = New System.Drawing.Size(95, 17)
        Me.lblAlcdacVal.TabIndex = 50
        Me.lblAlcdacVal.Text = "ALCDAC =          "
        '
        'lblTaxVal
        '
        Me.lblTaxVal.AutoSize = True
        Me.lblTaxVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaxVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxVal.Location = New System.Drawing.Point(450, 47)
        Me.lblTaxVal.Name = "lblTaxVal"
        Me.lblTaxVal.Size = New System.Drawing.Size(51, 17)
        Me.lblTaxVal.TabIndex = 49
        Me.lblTaxVal.Text = "Tax =    "
        '
        'lblctmp
        '
        Me.lblctmp.AutoSize = True
        Me.lblctmp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblctmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblctmp.Location = New System.Drawing.Point(301, 7)
        Me.lblctmp.Name = "lblctmp"
        Me.lblctmp.Size = New System.Drawing.Size(116, 15)
        Me.lblctmp.TabIndex = 48
        Me.lblctmp.Text = "Controller Temperature"
        '
        'btnSynthlutDownload
        '
        Me.btnSynthlutDownload.Enabled = False
        Me.btnSynthlutDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSynthlutDownload.Location = New System.Drawing.Point(177, 33)
        Me.btnSynthlutDownload.Name = "btnSynthlutDownload"
        Me.btnSynthlutDownload.Size = New System.Drawing.Size(115, 21)
        Me.btnSynthlutDownload.TabIndex = 47
        Me.btnSynthlutDownload.Text = "Synth LUT download"
        Me.btnSynthlutDownload.UseVisualStyleBackColor = True
        '
        'btnCalDownload
        '
        Me.btnCalDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnCalDownload.Location = New System.Drawing.Point(177, 6)
        Me.btnCalDownload.Name = "btnCalDownload"
        Me.btnCalDownload.Size = New System.Drawing.Size(115, 21)
        Me.btnCalDownload.TabIndex = 34
        Me.btnCalDownload.Text = "Cal Table download"
        Me.btnCalDownload.UseVisualStyleBackColor = True
        '
        'cbPollSystErr
        '
        Me.cbPollSystErr.AutoSize = True
        Me.cbPollSystErr.Checked = True
        Me.cbPollSystErr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPollSystErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbPollSystErr.Location = New System.Drawing.Point(2, 162)
        Me.cbPollSystErr.Name = "cbPollSystErr"
        Me.cbPollSystErr.Size = New System.Drawing.Size(100, 17)
        Me.cbPollSystErr.TabIndex = 46
        Me.cbPollSystErr.Text = "Poll SYST:ERR"
        Me.cbPollSystErr.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Button2)
        Me.GroupBox13.Controls.Add(Me.Label27)
        Me.GroupBox13.Controls.Add(Me.Label23)
        Me.GroupBox13.Controls.Add(Me.cbEattLineD)
        Me.GroupBox13.Controls.Add(Me.cbEattLineC)
        Me.GroupBox13.Controls.Add(Me.cbEattLineB)
        Me.GroupBox13.Controls.Add(Me.cbEattLineA)
        Me.GroupBox13.Controls.Add(Me.cbEattImm)
        Me.GroupBox13.Controls.Add(Me.cbEattD)
        Me.GroupBox13.Controls.Add(Me.btnEattApply)
        Me.GroupBox13.Controls.Add(Me.cbEattC)
        Me.GroupBox13.Controls.Add(Me.cbEattB)
        Me.GroupBox13.Controls.Add(Me.cbEattA)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(165, 149)
        Me.GroupBox13.TabIndex = 45
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Ext Att"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button2.Location = New System.Drawing.Point(36, 128)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 21)
        Me.Button2.TabIndex = 54
        Me.Button2.Text = "set"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(53, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 13)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "Lines PE3/4"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(4, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 49
        Me.Label23.Text = "Stages"
        '
        'cbEattLineD
        '
        Me.cbEattLineD.AutoSize = True
        Me.cbEattLineD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattLineD.Location = New System.Drawing.Point(56, 109)
        Me.cbEattLineD.Name = "cbEattLineD"
        Me.cbEattLineD.Size = New System.Drawing.Size(34, 17)
        Me.cbEattLineD.TabIndex = 52
        Me.cbEattLineD.Text = "D"
        Me.cbEattLineD.UseVisualStyleBackColor = True
        '
        'cbEattLineC
        '
        Me.cbEattLineC.AutoSize = True
        Me.cbEattLineC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattLineC.Location = New System.Drawing.Point(56, 86)
        Me.cbEattLineC.Name = "cbEattLineC"
        Me.cbEattLineC.Size = New System.Drawing.Size(33, 17)
        Me.cbEattLineC.TabIndex = 51
        Me.cbEattLineC.Text = "C"
        Me.cbEattLineC.UseVisualStyleBackColor = True
        '
        'cbEattLineB
        '
        Me.cbEattLineB.AutoSize = True
        Me.cbEattLineB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattLineB.Location = New System.Drawing.Point(56, 63)
        Me.cbEattLineB.Name = "cbEattLineB"
        Me.cbEattLineB.Size = New System.Drawing.Size(33, 17)
        Me.cbEattLineB.TabIndex = 50
        Me.cbEattLineB.Text = "B"
        Me.cbEattLineB.UseVisualStyleBackColor = True
        '
        'cbEattLineA
        '
        Me.cbEattLineA.AutoSize = True
        Me.cbEattLineA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattLineA.Location = New System.Drawing.Point(56, 40)
        Me.cbEattLineA.Name = "cbEattLineA"
        Me.cbEattLineA.Size = New System.Drawing.Size(33, 17)
        Me.cbEattLineA.TabIndex = 49
        Me.cbEattLineA.Text = "A"
        Me.cbEattLineA.UseVisualStyleBackColor = True
        '
        'cbEattImm
        '
        Me.cbEattImm.AutoSize = True
        Me.cbEattImm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.cbEattImm.Location = New System.Drawing.Point(72, 131)
        Me.cbEattImm.Name = "cbEattImm"
        Me.cbEattImm.Size = New System.Drawing.Size(97, 17)
        Me.cbEattImm.TabIndex = 48
        Me.cbEattImm.Text = "set immediately"
        Me.cbEattImm.UseVisualStyleBackColor = True
        '
        'cbEattD
        '
        Me.cbEattD.AutoSize = True
        Me.cbEattD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattD.Location = New System.Drawing.Point(7, 109)
        Me.cbEattD.Name = "cbEattD"
        Me.cbEattD.Size = New System.Drawing.Size(34, 17)
        Me.cbEattD.TabIndex = 29
        Me.cbEattD.Text = "D"
        Me.cbEattD.UseVisualStyleBackColor = True
        '
        'btnEattApply
        '
        Me.btnEattApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnEattApply.Location = New System.Drawing.Point(0, 128)
        Me.btnEattApply.Name = "btnEattApply"
        Me.btnEattApply.Size = New System.Drawing.Size(30, 21)
        Me.btnEattApply.TabIndex = 28
        Me.btnEattApply.Text = "set"
        Me.btnEattApply.UseVisualStyleBackColor = True
        '
        'cbEattC
        '
        Me.cbEattC.AutoSize = True
        Me.cbEattC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattC.Location = New System.Drawing.Point(7, 86)
        Me.cbEattC.Name = "cbEattC"
        Me.cbEattC.Size = New System.Drawing.Size(33, 17)
        Me.cbEattC.TabIndex = 2
        Me.cbEattC.Text = "C"
        Me.cbEattC.UseVisualStyleBackColor = True
        '
        'cbEattB
        '
        Me.cbEattB.AutoSize = True
        Me.cbEattB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattB.Location = New System.Drawing.Point(7, 63)
        Me.cbEattB.Name = "cbEattB"
        Me.cbEattB.Size = New System.Drawing.Size(33, 17)
        Me.cbEattB.TabIndex = 1
        Me.cbEattB.Text = "B"
        Me.cbEattB.UseVisualStyleBackColor = True
        '
        'cbEattA
        '
        Me.cbEattA.AutoSize = True
        Me.cbEattA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattA.Location = New System.Drawing.Point(7, 40)
        Me.cbEattA.Name = "cbEattA"
        Me.cbEattA.Size = New System.Drawing.Size(33, 17)
        Me.cbEattA.TabIndex = 0
        Me.cbEattA.Text = "A"
        Me.cbEattA.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button5.Location = New System.Drawing.Point(177, 114)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(115, 21)
        Me.Button5.TabIndex = 44
        Me.Button5.Text = "PM/FM calibration"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'btnPowAlcDebug
        '
        Me.btnPowAlcDebug.BackColor = System.Drawing.Color.LawnGreen
        Me.btnPowAlcDebug.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnPowAlcDebug.Location = New System.Drawing.Point(141, 168)
        Me.btnPowAlcDebug.Name = "btnPowAlcDebug"
        Me.btnPowAlcDebug.Size = New System.Drawing.Size(82, 21)
        Me.btnPowAlcDebug.TabIndex = 43
        Me.btnPowAlcDebug.Text = "ALC"
        Me.btnPowAlcDebug.UseVisualStyleBackColor = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.tbPEVersion)
        Me.GroupBox12.Controls.Add(Me.cb20g)
        Me.GroupBox12.Controls.Add(Me.Label17)
        Me.GroupBox12.Controls.Add(Me.cbModelFmPm)
        Me.GroupBox12.Controls.Add(Me.cbModel6G)
        Me.GroupBox12.Controls.Add(Me.cbModelPE)
        Me.GroupBox12.Controls.Add(Me.cbModelAuto)
        Me.GroupBox12.Location = New System.Drawing.Point(296, 44)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(128, 120)
        Me.GroupBox12.TabIndex = 42
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Model Sel"
        '
        'tbPEVersion
        '
        Me.tbPEVersion.Location = New System.Drawing.Point(10, 84)
        Me.tbPEVersion.Name = "tbPEVersion"
        Me.tbPEVersion.Size = New System.Drawing.Size(24, 22)
        Me.tbPEVersion.TabIndex = 49
        Me.tbPEVersion.Text = "0"
        '
        'cb20g
        '
        Me.cb20g.AutoSize = True
        Me.cb20g.Enabled = False
        Me.cb20g.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cb20g.Location = New System.Drawing.Point(8, 43)
        Me.cb20g.Name = "cb20g"
        Me.cb20g.Size = New System.Drawing.Size(46, 17)
        Me.cb20g.TabIndex = 30
        Me.cb20g.Text = "20G"
        Me.cb20g.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(38, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "PE Version"
        '
        'cbModelFmPm
        '
        Me.cbModelFmPm.AutoSize = True
        Me.cbModelFmPm.Enabled = False
        Me.cbModelFmPm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelFmPm.Location = New System.Drawing.Point(64, 43)
        Me.cbModelFmPm.Name = "cbModelFmPm"
        Me.cbModelFmPm.Size = New System.Drawing.Size(62, 17)
        Me.cbModelFmPm.TabIndex = 27
        Me.cbModelFmPm.Text = "FM/PM"
        Me.cbModelFmPm.UseVisualStyleBackColor = True
        '
        'cbModel6G
        '
        Me.cbModel6G.AutoSize = True
        Me.cbModel6G.Enabled = False
        Me.cbModel6G.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModel6G.Location = New System.Drawing.Point(64, 24)
        Me.cbModel6G.Name = "cbModel6G"
        Me.cbModel6G.Size = New System.Drawing.Size(50, 17)
        Me.cbModel6G.TabIndex = 1
        Me.cbModel6G.Text = "6010"
        Me.cbModel6G.UseVisualStyleBackColor = True
        '
        'cbModelPE
        '
        Me.cbModelPE.AutoSize = True
        Me.cbModelPE.Enabled = False
        Me.cbModelPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelPE.Location = New System.Drawing.Point(8, 64)
        Me.cbModelPE.Name = "cbModelPE"
        Me.cbModelPE.Size = New System.Drawing.Size(40, 17)
        Me.cbModelPE.TabIndex = 24
        Me.cbModelPE.Text = "PE"
        Me.cbModelPE.UseVisualStyleBackColor = True
        '
        'cbModelAuto
        '
        Me.cbModelAuto.AutoSize = True
        Me.cbModelAuto.Checked = True
        Me.cbModelAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbModelAuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelAuto.Location = New System.Drawing.Point(8, 24)
        Me.cbModelAuto.Name = "cbModelAuto"
        Me.cbModelAuto.Size = New System.Drawing.Size(48, 17)
        Me.cbModelAuto.TabIndex = 0
        Me.cbModelAuto.Text = "Auto"
        Me.cbModelAuto.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label19)
        Me.GroupBox11.Controls.Add(Me.tbFileTransferFile)
        Me.GroupBox11.Controls.Add(Me.Label18)
        Me.GroupBox11.Controls.Add(Me.tbFileTransferCommand)
        Me.GroupBox11.Controls.Add(Me.btnSendFile)
        Me.GroupBox11.Controls.Add(Me.btnReceiveFile)
        Me.GroupBox11.Location = New System.Drawing.Point(442, 76)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(217, 88)
        Me.GroupBox11.TabIndex = 41
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "File"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "File:"
        '
        'tbFileTransferFile
        '
        Me.tbFileTransferFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbFileTransferFile.Location = New System.Drawing.Point(68, 13)
        Me.tbFileTransferFile.Name = "tbFileTransferFile"
        Me.tbFileTransferFile.Size = New System.Drawing.Size(145, 20)
        Me.tbFileTransferFile.TabIndex = 41
        Me.tbFileTransferFile.Text = "C:\test.txt"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(5, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "Command:"
        '
        'tbFileTransferCommand
        '
        Me.tbFileTransferCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbFileTransferCommand.Location = New System.Drawing.Point(68, 39)
        Me.tbFileTransferCommand.Name = "tbFileTransferCommand"
        Me.tbFileTransferCommand.Size = New System.Drawing.Size(145, 20)
        Me.tbFileTransferCommand.TabIndex = 24
        Me.tbFileTransferCommand.Text = "MEM:FILE:LIST:READ?"
        '
        'btnSendFile
        '
        Me.btnSendFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSendFile.Location = New System.Drawing.Point(8, 65)
        Me.btnSendFile.Name = "btnSendFile"
        Me.btnSendFile.Size = New System.Drawing.Size(78, 21)
        Me.btnSendFile.TabIndex = 23
        Me.btnSendFile.Text = "Send File"
        Me.btnSendFile.UseVisualStyleBackColor = True
        '
        'btnReceiveFile
        '
        Me.btnReceiveFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnReceiveFile.Location = New System.Drawing.Point(92, 65)
        Me.btnReceiveFile.Name = "btnReceiveFile"
        Me.btnReceiveFile.Size = New System.Drawing.Size(78, 21)
        Me.btnReceiveFile.TabIndex = 19
        Me.btnReceiveFile.Text = "Receive File"
        Me.btnReceiveFile.UseVisualStyleBackColor = True
        '
        'lblADCVal
        '
        Me.lblADCVal.AutoSize = True
        Me.lblADCVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADCVal.Location = New System.Drawing.Point(606, 12)
        Me.lblADCVal.Name = "lblADCVal"
        Me.lblADCVal.Size = New System.Drawing.Size(20, 13)
        Me.lblADCVal.TabIndex = 40
        Me.lblADCVal.Text = "0V"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(460, 12)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(140, 13)
        Me.Label126.TabIndex = 39
        Me.Label126.Text = "Attenuator/Detector voltage"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.Location = New System.Drawing.Point(632, 12)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(23, 13)
        Me.Label127.TabIndex = 38
        Me.Label127.Text = "5 V"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.Location = New System.Drawing.Point(438, 12)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(23, 13)
        Me.Label128.TabIndex = 37
        Me.Label128.Text = "0 V"
        '
        'pbADCVal
        '
        Me.pbADCVal.Location = New System.Drawing.Point(442, 28)
        Me.pbADCVal.MarqueeAnimationSpeed = 0
        Me.pbADCVal.Maximum = 16383
        Me.pbADCVal.Name = "pbADCVal"
        Me.pbADCVal.Size = New System.Drawing.Size(212, 10)
        Me.pbADCVal.Step = 1
        Me.pbADCVal.TabIndex = 36
        '
        'btnFWPackage
        '
        Me.btnFWPackage.Enabled = False
        Me.btnFWPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnFWPackage.Location = New System.Drawing.Point(177, 141)
        Me.btnFWPackage.Name = "btnFWPackage"
        Me.btnFWPackage.Size = New System.Drawing.Size(115, 21)
        Me.btnFWPackage.TabIndex = 31
        Me.btnFWPackage.Text = "Create FW Package"
        Me.btnFWPackage.UseVisualStyleBackColor = True
        '
        'btnRcmFwUpload
        '
        Me.btnRcmFwUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnRcmFwUpload.Location = New System.Drawing.Point(177, 87)
        Me.btnRcmFwUpload.Name = "btnRcmFwUpload"
        Me.btnRcmFwUpload.Size = New System.Drawing.Size(115, 21)
        Me.btnRcmFwUpload.TabIndex = 33
        Me.btnRcmFwUpload.Text = "FW upload"
        Me.btnRcmFwUpload.UseVisualStyleBackColor = True
        '
        'btnAvrFwUpload
        '
        Me.btnAvrFwUpload.Enabled = False
        Me.btnAvrFwUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAvrFwUpload.Location = New System.Drawing.Point(177, 60)
        Me.btnAvrFwUpload.Name = "btnAvrFwUpload"
        Me.btnAvrFwUpload.Size = New System.Drawing.Size(115, 21)
        Me.btnAvrFwUpload.TabIndex = 32
        Me.btnAvrFwUpload.Text = "AVR FW upload"
        Me.btnAvrFwUpload.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.debugAPSINComm)
        Me.GroupBox8.Controls.Add(Me.Button8)
        Me.GroupBox8.Controls.Add(Me.Label129)
        Me.GroupBox8.Controls.Add(Me.Button9)
        Me.GroupBox8.Controls.Add(Me.btnDebugSendCmd)
        Me.GroupBox8.Controls.Add(Me.TextBox8)
        Me.GroupBox8.Controls.Add(Me.btnPolldis)
        Me.GroupBox8.Controls.Add(Me.Label130)
        Me.GroupBox8.Controls.Add(Me.TextBox9)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 185)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(221, 126)
        Me.GroupBox8.TabIndex = 30
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Direct Communication"
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button8.Location = New System.Drawing.Point(102, 20)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(69, 21)
        Me.Button8.TabIndex = 30
        Me.Button8.Text = "debug"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(3, 86)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(91, 13)
        Me.Label129.TabIndex = 19
        Me.Label129.Text = "Command to AVR"
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button9.Location = New System.Drawing.Point(177, 103)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(38, 21)
        Me.Button9.TabIndex = 18
        Me.Button9.Text = "send"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'btnDebugSendCmd
        '
        Me.btnDebugSendCmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDebugSendCmd.Location = New System.Drawing.Point(177, 62)
        Me.btnDebugSendCmd.Name = "btnDebugSendCmd"
        Me.btnDebugSendCmd.Size = New System.Drawing.Size(38, 21)
        Me.btnDebugSendCmd.TabIndex = 0
        Me.btnDebugSendCmd.Text = "send"
        Me.btnDebugSendCmd.UseVisualStyleBackColor = True
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(6, 102)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(165, 22)
        Me.TextBox8.TabIndex = 0
        '
        'btnPolldis
        '
        Me.btnPolldis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnPolldis.Location = New System.Drawing.Point(6, 21)
        Me.btnPolldis.Name = "btnPolldis"
        Me.btnPolldis.Size = New System.Drawing.Size(90, 21)
        Me.btnPolldis.TabIndex = 11
        Me.btnPolldis.Text = "disable Polling"
        Me.btnPolldis.UseVisualStyleBackColor = True
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(3, 45)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(80, 13)
        Me.Label130.TabIndex = 7
        Me.Label130.Text = "SCPI command"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(7, 61)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(164, 22)
        Me.TextBox9.TabIndex = 4
        '
        'tbXDebug2
        '
        Me.tbXDebug2.Controls.Add(Me.brnResumePolling)
        Me.tbXDebug2.Controls.Add(Me.gbDIO)
        Me.tbXDebug2.Controls.Add(Me.Label34)
        Me.tbXDebug2.Controls.Add(Me.lblBatteryVoltage)
        Me.tbXDebug2.Controls.Add(Me.pbBattery)
        Me.tbXDebug2.Location = New System.Drawing.Point(4, 25)
        Me.tbXDebug2.Name = "tbXDebug2"
        Me.tbXDebug2.Size = New System.Drawing.Size(674, 315)
        Me.tbXDebug2.TabIndex = 3
        Me.tbXDebug2.Text = "DEBUG2"
        Me.tbXDebug2.UseVisualStyleBackColor = True
        '
        'brnResumePolling
        '
        Me.brnResumePolling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brnResumePolling.Location = New System.Drawing.Point(269, 12)
        Me.brnResumePolling.Name = "brnResumePolling"
        Me.brnResumePolling.Size = New System.Drawing.Size(108, 23)
        Me.brnResumePolling.TabIndex = 43
        Me.brnResumePolling.Text = "disable Polling"
        Me.brnResumePolling.UseVisualStyleBackColor = True
        '
        'gbDIO
        '
        Me.gbDIO.Controls.Add(Me.tbAnswer)
        Me.gbDIO.Controls.Add(Me.btnQuery)
        Me.gbDIO.Controls.Add(Me.btnRead)
        Me.gbDIO.Controls.Add(Me.btnSend)
    End Sub

End Class
