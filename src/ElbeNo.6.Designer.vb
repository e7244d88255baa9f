Partial Class ElbeNo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElbeNo))
        Me.gbDIO.Controls.Add(Me.tbCommand)
        Me.gbDIO.Controls.Add(Me.lblCommand)
        Me.gbDIO.Location = New System.Drawing.Point(19, 60)
        Me.gbDIO.Name = "gbDIO"
        Me.gbDIO.Size = New System.Drawing.Size(358, 231)
        Me.gbDIO.TabIndex = 42
        Me.gbDIO.TabStop = False
        Me.gbDIO.Text = "Interactive IO"
        '
        'tbAnswer
        '
        Me.tbAnswer.Location = New System.Drawing.Point(19, 105)
        Me.tbAnswer.Multiline = True
        Me.tbAnswer.Name = "tbAnswer"
        Me.tbAnswer.Size = New System.Drawing.Size(305, 114)
        Me.tbAnswer.TabIndex = 5
        '
        'btnQuery
        '
        Me.btnQuery.Location = New System.Drawing.Point(250, 70)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(75, 23)
        Me.btnQuery.TabIndex = 4
        Me.btnQuery.Text = "Query"
        Me.btnQuery.UseVisualStyleBackColor = True
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(131, 70)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(75, 23)
        Me.btnRead.TabIndex = 3
        Me.btnRead.Text = "Read"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(20, 70)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'tbCommand
        '
        Me.tbCommand.Location = New System.Drawing.Point(120, 28)
        Me.tbCommand.Name = "tbCommand"
        Me.tbCommand.Size = New System.Drawing.Size(205, 22)
        Me.tbCommand.TabIndex = 1
        '
        'lblCommand
        '
        Me.lblCommand.AutoSize = True
        Me.lblCommand.Location = New System.Drawing.Point(17, 28)
        Me.lblCommand.Name = "lblCommand"
        Me.lblCommand.Size = New System.Drawing.Size(76, 16)
        Me.lblCommand.TabIndex = 0
        Me.lblCommand.Text = "Command"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(4, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(82, 13)
        Me.Label34.TabIndex = 41
        Me.Label34.Text = "Battery Voltage:"
        '
        'lblBatteryVoltage
        '
        Me.lblBatteryVoltage.AutoSize = True
        Me.lblBatteryVoltage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatteryVoltage.Location = New System.Drawing.Point(87, 9)
        Me.lblBatteryVoltage.Name = "lblBatteryVoltage"
        Me.lblBatteryVoltage.Size = New System.Drawing.Size(44, 13)
        Me.lblBatteryVoltage.TabIndex = 40
        Me.lblBatteryVoltage.Text = "0.000 V"
        '
        'pbBattery
        '
        Me.pbBattery.Location = New System.Drawing.Point(7, 25)
        Me.pbBattery.MarqueeAnimationSpeed = 0
        Me.pbBattery.Maximum = 1000000
        Me.pbBattery.Name = "pbBattery"
        Me.pbBattery.Size = New System.Drawing.Size(212, 10)
        Me.pbBattery.Step = 1
        Me.pbBattery.TabIndex = 37
        '
        'tbSerialNum
        '
        Me.tbSerialNum.Controls.Add(Me.ch4SerialNum)
        Me.tbSerialNum.Controls.Add(Me.ch2SerialNum)
        Me.tbSerialNum.Controls.Add(Me.ch3SerialNum)
        Me.tbSerialNum.Controls.Add(Me.ch1SerialNum)
        Me.tbSerialNum.Controls.Add(Me.unitSerialNum)
        Me.tbSerialNum.Controls.Add(Me.btnUpdateSerialNum)
        Me.tbSerialNum.Location = New System.Drawing.Point(4, 25)
        Me.tbSerialNum.Name = "tbSerialNum"
        Me.tbSerialNum.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSerialNum.Size = New System.Drawing.Size(674, 315)
        Me.tbSerialNum.TabIndex = 4
        Me.tbSerialNum.Text = "SERIAL #"
        Me.tbSerialNum.UseVisualStyleBackColor = True
        '
        'ch4SerialNum
        '
        Me.ch4SerialNum.Controls.Add(Me.ch4SerialNum_c)
        Me.ch4SerialNum.Controls.Add(Me.TextBox30)
        Me.ch4SerialNum.Controls.Add(Me.ch4SerialNum_b)
        Me.ch4SerialNum.Controls.Add(Me.ch4SerialNum_a)
        Me.ch4SerialNum.Controls.Add(Me.TextBox33)
        Me.ch4SerialNum.Controls.Add(Me.TextBox34)
        Me.ch4SerialNum.Controls.Add(Me.Label56)
        Me.ch4SerialNum.Controls.Add(Me.Label57)
        Me.ch4SerialNum.Location = New System.Drawing.Point(331, 215)
        Me.ch4SerialNum.Name = "ch4SerialNum"
        Me.ch4SerialNum.Size = New System.Drawing.Size(321, 61)
        Me.ch4SerialNum.TabIndex = 40
        Me.ch4SerialNum.TabStop = False
        Me.ch4SerialNum.Text = "Channel 4 config SN"
        '
        'ch4SerialNum_c
        '
        Me.ch4SerialNum_c.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch4SerialNum_c.Location = New System.Drawing.Point(242, 18)
        Me.ch4SerialNum_c.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch4SerialNum_c.MaxLength = 4
        Me.ch4SerialNum_c.Name = "ch4SerialNum_c"
        Me.ch4SerialNum_c.Size = New System.Drawing.Size(69, 36)
        Me.ch4SerialNum_c.TabIndex = 39
        Me.ch4SerialNum_c.Text = "0000"
        '
        'TextBox30
        '
        Me.TextBox30.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox30.Location = New System.Drawing.Point(242, 18)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox30.MaxLength = 4
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(69, 36)
        Me.TextBox30.TabIndex = 4
        Me.TextBox30.Text = "0000"
        '
        'ch4SerialNum_b
        '
        Me.ch4SerialNum_b.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch4SerialNum_b.Location = New System.Drawing.Point(80, 18)
        Me.ch4SerialNum_b.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch4SerialNum_b.MaxLength = 9
        Me.ch4SerialNum_b.Name = "ch4SerialNum_b"
        Me.ch4SerialNum_b.Size = New System.Drawing.Size(144, 36)
        Me.ch4SerialNum_b.TabIndex = 38
        Me.ch4SerialNum_b.Text = "000000000"
        '
        'ch4SerialNum_a
        '
        Me.ch4SerialNum_a.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch4SerialNum_a.Location = New System.Drawing.Point(10, 18)
        Me.ch4SerialNum_a.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch4SerialNum_a.MaxLength = 3
        Me.ch4SerialNum_a.Name = "ch4SerialNum_a"
        Me.ch4SerialNum_a.Size = New System.Drawing.Size(51, 36)
        Me.ch4SerialNum_a.TabIndex = 37
        Me.ch4SerialNum_a.Text = "000"
        '
        'TextBox33
        '
        Me.TextBox33.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox33.Location = New System.Drawing.Point(80, 18)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox33.MaxLength = 9
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(144, 36)
        Me.TextBox33.TabIndex = 3
        Me.TextBox33.Text = "000000000"
        '
        'TextBox34
        '
        Me.TextBox34.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox34.Location = New System.Drawing.Point(10, 18)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox34.MaxLength = 3
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(51, 36)
        Me.TextBox34.TabIndex = 0
        Me.TextBox34.Text = "000"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label56.Location = New System.Drawing.Point(63, 22)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(17, 24)
        Me.Label56.TabIndex = 5
        Me.Label56.Text = "-"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(225, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(17, 24)
        Me.Label57.TabIndex = 6
        Me.Label57.Text = "-"
        '
        'ch2SerialNum
        '
        Me.ch2SerialNum.Controls.Add(Me.ch2SerialNum_c)
        Me.ch2SerialNum.Controls.Add(Me.TextBox24)
        Me.ch2SerialNum.Controls.Add(Me.ch2SerialNum_b)
        Me.ch2SerialNum.Controls.Add(Me.ch2SerialNum_a)
        Me.ch2SerialNum.Controls.Add(Me.TextBox27)
        Me.ch2SerialNum.Controls.Add(Me.TextBox28)
        Me.ch2SerialNum.Controls.Add(Me.Label54)
        Me.ch2SerialNum.Controls.Add(Me.Label55)
        Me.ch2SerialNum.Location = New System.Drawing.Point(331, 148)
        Me.ch2SerialNum.Name = "ch2SerialNum"
        Me.ch2SerialNum.Size = New System.Drawing.Size(321, 61)
        Me.ch2SerialNum.TabIndex = 39
        Me.ch2SerialNum.TabStop = False
        Me.ch2SerialNum.Text = "Channel 2 config SN"
        '
        'ch2SerialNum_c
        '
        Me.ch2SerialNum_c.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch2SerialNum_c.Location = New System.Drawing.Point(242, 18)
        Me.ch2SerialNum_c.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch2SerialNum_c.MaxLength = 4
        Me.ch2SerialNum_c.Name = "ch2SerialNum_c"
        Me.ch2SerialNum_c.Size = New System.Drawing.Size(69, 36)
        Me.ch2SerialNum_c.TabIndex = 39
        Me.ch2SerialNum_c.Text = "0000"
        '
        'TextBox24
        '
        Me.TextBox24.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox24.Location = New System.Drawing.Point(242, 18)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox24.MaxLength = 4
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(69, 36)
        Me.TextBox24.TabIndex = 4
        Me.TextBox24.Text = "0000"
        '
        'ch2SerialNum_b
        '
        Me.ch2SerialNum_b.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch2SerialNum_b.Location = New System.Drawing.Point(80, 18)
        Me.ch2SerialNum_b.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch2SerialNum_b.MaxLength = 9
        Me.ch2SerialNum_b.Name = "ch2SerialNum_b"
        Me.ch2SerialNum_b.Size = New System.Drawing.Size(144, 36)
        Me.ch2SerialNum_b.TabIndex = 38
        Me.ch2SerialNum_b.Text = "000000000"
        '
        'ch2SerialNum_a
        '
        Me.ch2SerialNum_a.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch2SerialNum_a.Location = New System.Drawing.Point(10, 18)
        Me.ch2SerialNum_a.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch2SerialNum_a.MaxLength = 3
        Me.ch2SerialNum_a.Name = "ch2SerialNum_a"
        Me.ch2SerialNum_a.Size = New System.Drawing.Size(51, 36)
        Me.ch2SerialNum_a.TabIndex = 37
        Me.ch2SerialNum_a.Text = "000"
        '
        'TextBox27
        '
        Me.TextBox27.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox27.Location = New System.Drawing.Point(80, 18)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox27.MaxLength = 9
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(144, 36)
        Me.TextBox27.TabIndex = 3
        Me.TextBox27.Text = "000000000"
        '
        'TextBox28
        '
        Me.TextBox28.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox28.Location = New System.Drawing.Point(10, 18)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox28.MaxLength = 3
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(51, 36)
        Me.TextBox28.TabIndex = 0
        Me.TextBox28.Text = "000"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label54.Location = New System.Drawing.Point(63, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(17, 24)
        Me.Label54.TabIndex = 5
        Me.Label54.Text = "-"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(225, 22)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(17, 24)
        Me.Label55.TabIndex = 6
        Me.Label55.Text = "-"
        '
        'ch3SerialNum
        '
        Me.ch3SerialNum.Controls.Add(Me.ch3SerialNum_c)
        Me.ch3SerialNum.Controls.Add(Me.TextBox18)
        Me.ch3SerialNum.Controls.Add(Me.ch3SerialNum_b)
        Me.ch3SerialNum.Controls.Add(Me.ch3SerialNum_a)
        Me.ch3SerialNum.Controls.Add(Me.TextBox21)
        Me.ch3SerialNum.Controls.Add(Me.TextBox22)
        Me.ch3SerialNum.Controls.Add(Me.Label52)
        Me.ch3SerialNum.Controls.Add(Me.Label53)
        Me.ch3SerialNum.Location = New System.Drawing.Point(4, 215)
        Me.ch3SerialNum.Name = "ch3SerialNum"
        Me.ch3SerialNum.Size = New System.Drawing.Size(321, 61)
        Me.ch3SerialNum.TabIndex = 38
        Me.ch3SerialNum.TabStop = False
        Me.ch3SerialNum.Text = "Channel 3 config SN"
        '
        'ch3SerialNum_c
        '
        Me.ch3SerialNum_c.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch3SerialNum_c.Location = New System.Drawing.Point(242, 18)
        Me.ch3SerialNum_c.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch3SerialNum_c.MaxLength = 4
        Me.ch3SerialNum_c.Name = "ch3SerialNum_c"
        Me.ch3SerialNum_c.Size = New System.Drawing.Size(69, 36)
        Me.ch3SerialNum_c.TabIndex = 39
        Me.ch3SerialNum_c.Text = "0000"
        '
        'TextBox18
        '
        Me.TextBox18.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox18.Location = New System.Drawing.Point(242, 18)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox18.MaxLength = 4
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(69, 36)
        Me.TextBox18.TabIndex = 4
        Me.TextBox18.Text = "0000"
        '
        'ch3SerialNum_b
        '
        Me.ch3SerialNum_b.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch3SerialNum_b.Location = New System.Drawing.Point(80, 18)
        Me.ch3SerialNum_b.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch3SerialNum_b.MaxLength = 9
        Me.ch3SerialNum_b.Name = "ch3SerialNum_b"
        Me.ch3SerialNum_b.Size = New System.Drawing.Size(144, 36)
        Me.ch3SerialNum_b.TabIndex = 38
        Me.ch3SerialNum_b.Text = "000000000"
        '
        'ch3SerialNum_a
        '
        Me.ch3SerialNum_a.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch3SerialNum_a.Location = New System.Drawing.Point(10, 18)
        Me.ch3SerialNum_a.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch3SerialNum_a.MaxLength = 3
        Me.ch3SerialNum_a.Name = "ch3SerialNum_a"
        Me.ch3SerialNum_a.Size = New System.Drawing.Size(51, 36)
        Me.ch3SerialNum_a.TabIndex = 37
        Me.ch3SerialNum_a.Text = "000"
        '
        'TextBox21
        '
        Me.TextBox21.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox21.Location = New System.Drawing.Point(80, 18)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox21.MaxLength = 9
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(144, 36)
        Me.TextBox21.TabIndex = 3
        Me.TextBox21.Text = "000000000"
        '
        'TextBox22
        '
        Me.TextBox22.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox22.Location = New System.Drawing.Point(10, 18)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox22.MaxLength = 3
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(51, 36)
        Me.TextBox22.TabIndex = 0
        Me.TextBox22.Text = "000"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label52.Location = New System.Drawing.Point(63, 22)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(17, 24)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "-"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(225, 22)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(17, 24)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "-"
        '
        'ch1SerialNum
        '
        Me.ch1SerialNum.Controls.Add(Me.ch1SerialNum_c)
        Me.ch1SerialNum.Controls.Add(Me.TextBox12)
        Me.ch1SerialNum.Controls.Add(Me.ch1SerialNum_b)
        Me.ch1SerialNum.Controls.Add(Me.ch1serialNum_a)
        Me.ch1SerialNum.Controls.Add(Me.TextBox15)
        Me.ch1SerialNum.Controls.Add(Me.TextBox16)
        Me.ch1SerialNum.Controls.Add(Me.Label50)
        Me.ch1SerialNum.Controls.Add(Me.Label51)
        Me.ch1SerialNum.Location = New System.Drawing.Point(4, 148)
        Me.ch1SerialNum.Name = "ch1SerialNum"
        Me.ch1SerialNum.Size = New System.Drawing.Size(321, 61)
        Me.ch1SerialNum.TabIndex = 37
        Me.ch1SerialNum.TabStop = False
        Me.ch1SerialNum.Text = "Channel 1 config SN"
        '
        'ch1SerialNum_c
        '
        Me.ch1SerialNum_c.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch1SerialNum_c.Location = New System.Drawing.Point(242, 18)
        Me.ch1SerialNum_c.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch1SerialNum_c.MaxLength = 4
        Me.ch1SerialNum_c.Name = "ch1SerialNum_c"
        Me.ch1SerialNum_c.Size = New System.Drawing.Size(69, 36)
        Me.ch1SerialNum_c.TabIndex = 39
        Me.ch1SerialNum_c.Text = "0000"
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox12.Location = New System.Drawing.Point(242, 18)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox12.MaxLength = 4
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(69, 36)
        Me.TextBox12.TabIndex = 4
        Me.TextBox12.Text = "0000"
        '
        'ch1SerialNum_b
        '
        Me.ch1SerialNum_b.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch1SerialNum_b.Location = New System.Drawing.Point(80, 18)
        Me.ch1SerialNum_b.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch1SerialNum_b.MaxLength = 9
        Me.ch1SerialNum_b.Name = "ch1SerialNum_b"
        Me.ch1SerialNum_b.Size = New System.Drawing.Size(144, 36)
        Me.ch1SerialNum_b.TabIndex = 38
        Me.ch1SerialNum_b.Text = "000000000"
        '
        'ch1serialNum_a
        '
        Me.ch1serialNum_a.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.ch1serialNum_a.Location = New System.Drawing.Point(10, 18)
        Me.ch1serialNum_a.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ch1serialNum_a.MaxLength = 3
        Me.ch1serialNum_a.Name = "ch1serialNum_a"
        Me.ch1serialNum_a.Size = New System.Drawing.Size(51, 36)
        Me.ch1serialNum_a.TabIndex = 37
        Me.ch1serialNum_a.Text = "000"
        '
        'TextBox15
        '
        Me.TextBox15.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox15.Location = New System.Drawing.Point(80, 18)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox15.MaxLength = 9
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(144, 36)
        Me.TextBox15.TabIndex = 3
        Me.TextBox15.Text = "000000000"
        '
        'TextBox16
        '
        Me.TextBox16.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox16.Location = New System.Drawing.Point(10, 18)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox16.MaxLength = 3
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(51, 36)
        Me.TextBox16.TabIndex = 0
        Me.TextBox16.Text = "000"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label50.Location = New System.Drawing.Point(63, 22)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(17, 24)
        Me.Label50.TabIndex = 5
        Me.Label50.Text = "-"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(225, 22)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(17, 24)
        Me.Label51.TabIndex = 6
        Me.Label51.Text = "-"
        '
        'unitSerialNum
        '
        Me.unitSerialNum.Controls.Add(Me.unitSerialNum_c)
        Me.unitSerialNum.Controls.Add(Me.TextBox2)
        Me.unitSerialNum.Controls.Add(Me.unitSerialNum_b)
        Me.unitSerialNum.Controls.Add(Me.unitSerialNum_a)
        Me.unitSerialNum.Controls.Add(Me.TextBox3)
        Me.unitSerialNum.Controls.Add(Me.TextBox4)
        Me.unitSerialNum.Controls.Add(Me.Label48)
        Me.unitSerialNum.Controls.Add(Me.Label49)
        Me.unitSerialNum.Controls.Add(Me.PictureBox3)
        Me.unitSerialNum.Location = New System.Drawing.Point(4, 3)
        Me.unitSerialNum.Name = "unitSerialNum"
        Me.unitSerialNum.Size = New System.Drawing.Size(321, 139)
        Me.unitSerialNum.TabIndex = 36
        Me.unitSerialNum.TabStop = False
        Me.unitSerialNum.Text = "Serial Number"
        '
        'unitSerialNum_c
        '
        Me.unitSerialNum_c.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.unitSerialNum_c.Location = New System.Drawing.Point(242, 95)
        Me.unitSerialNum_c.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.unitSerialNum_c.MaxLength = 4
        Me.unitSerialNum_c.Name = "unitSerialNum_c"
        Me.unitSerialNum_c.Size = New System.Drawing.Size(69, 36)
        Me.unitSerialNum_c.TabIndex = 39
        Me.unitSerialNum_c.Text = "0000"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox2.Location = New System.Drawing.Point(242, 95)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox2.MaxLength = 4
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(69, 36)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.Text = "0000"
        '
        'unitSerialNum_b
        '
        Me.unitSerialNum_b.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.unitSerialNum_b.Location = New System.Drawing.Point(80, 95)
        Me.unitSerialNum_b.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.unitSerialNum_b.MaxLength = 9
        Me.unitSerialNum_b.Name = "unitSerialNum_b"
        Me.unitSerialNum_b.Size = New System.Drawing.Size(144, 36)
        Me.unitSerialNum_b.TabIndex = 38
        Me.unitSerialNum_b.Text = "000000000"
        '
        'unitSerialNum_a
        '
        Me.unitSerialNum_a.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.unitSerialNum_a.Location = New System.Drawing.Point(10, 95)
        Me.unitSerialNum_a.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.unitSerialNum_a.MaxLength = 3
        Me.unitSerialNum_a.Name = "unitSerialNum_a"
        Me.unitSerialNum_a.Size = New System.Drawing.Size(51, 36)
        Me.unitSerialNum_a.TabIndex = 37
        Me.unitSerialNum_a.Text = "000"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox3.Location = New System.Drawing.Point(80, 95)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox3.MaxLength = 9
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(144, 36)
        Me.TextBox3.TabIndex = 3
        Me.TextBox3.Text = "000000000"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Courier New", 19.0!)
        Me.TextBox4.Location = New System.Drawing.Point(10, 95)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TextBox4.MaxLength = 3
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(51, 36)
        Me.TextBox4.TabIndex = 0
        Me.TextBox4.Text = "000"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label48.Location = New System.Drawing.Point(63, 99)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(17, 24)
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "-"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(225, 99)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(17, 24)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "-"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox3.ErrorImage = Nothing
        Me.PictureBox3.InitialImage = Nothing
        Me.PictureBox3.Location = New System.Drawing.Point(15, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(208, 84)
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'btnUpdateSerialNum
        '
        Me.btnUpdateSerialNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateSerialNum.Location = New System.Drawing.Point(4, 282)
        Me.btnUpdateSerialNum.Name = "btnUpdateSerialNum"
        Me.btnUpdateSerialNum.Size = New System.Drawing.Size(84, 23)
        Me.btnUpdateSerialNum.TabIndex = 1
        Me.btnUpdateSerialNum.Text = "Update All"
        Me.btnUpdateSerialNum.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.alrolor_logo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(614, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(136, 65)
        Me.PictureBox1.TabIndex = 72
        Me.PictureBox1.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "SIGNAL GENERATOR GUI Help:"
        '
        'btnreset
        '
        Me.btnreset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnreset.Location = New System.Drawing.Point(13, 30)
        Me.btnreset.Name = "btnreset"
        Me.btnreset.Size = New System.Drawing.Size(108, 24)
        Me.btnreset.TabIndex = 9
        Me.btnreset.Text = "R&eset System"
        Me.ToolTip1.SetToolTip(Me.btnreset, "Reset the SIGNAL GENERATOR System.")
        Me.btnreset.UseVisualStyleBackColor = True
        '
        'btnrestart
        '
        Me.btnrestart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrestart.Location = New System.Drawing.Point(13, 60)
        Me.btnrestart.Name = "btnrestart"
        Me.btnrestart.Size = New System.Drawing.Size(108, 24)
        Me.btnrestart.TabIndex = 11
        Me.btnrestart.Text = "Res&tart Controller"
        Me.ToolTip1.SetToolTip(Me.btnrestart, "Restart the SIGNAL GENERATOR Controller completely.")
        Me.btnrestart.UseVisualStyleBackColor = True
        '
        'btnadread
        '
        Me.btnadread.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnadread.Location = New System.Drawing.Point(13, 90)
        Me.btnadread.Name = "btnadread"
        Me.btnadread.Size = New System.Drawing.Size(108, 24)
        Me.btnadread.TabIndex = 10
        Me.btnadread.Text = "&ADRead"
        Me.ToolTip1.SetToolTip(Me.btnadread, "Reads AD value.")
        Me.btnadread.UseVisualStyleBackColor = True
        '
        'btnddswrite
        '
        Me.btnddswrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnddswrite.Location = New System.Drawing.Point(13, 120)
        Me.btnddswrite.Name = "btnddswrite"
        Me.btnddswrite.Size = New System.Drawing.Size(108, 24)
        Me.btnddswrite.TabIndex = 12
        Me.btnddswrite.Text = "DDS &write"
        Me.ToolTip1.SetToolTip(Me.btnddswrite, "Writes different DDS registers.")
        Me.btnddswrite.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(127, 90)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(137, 24)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Read Au&tocalibration"
        Me.ToolTip1.SetToolTip(Me.Button1, "Starts autocalibration.")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "http://www.alrolor.example/index.php?option=com_jdownloads&Itemid=132&view=viewcategory" & _
            "&catid=27&lang=en"
        '
        'sfdconfig
        '
        Me.sfdconfig.DefaultExt = "gds"
        Me.sfdconfig.Filter = "GDS files|*.gds|All files|*.*"
        '
        'opfconfig
        '
        Me.opfconfig.DefaultExt = "gds"
        Me.opfconfig.Filter = "GDS files|*.gds|All files|*.*"
        '
        'opftable
        '
        Me.opftable.DefaultExt = "csv"
        Me.opftable.Filter = "CSV files|*.csv|Text files|*.txt|All files|*.*"
        '
        'opffirmware
        '
        Me.opffirmware.Filter = "FIR files|*.fir"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(91, 13)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton11.TabIndex = 12
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "Table"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Location = New System.Drawing.Point(7, 13)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(54, 17)
        Me.RadioButton12.TabIndex = 9
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Linear"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'txtserialsend
        '
        Me.txtserialsend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtserialsend.Location = New System.Drawing.Point(13, 163)
        Me.txtserialsend.Name = "txtserialsend"
        Me.txtserialsend.Size = New System.Drawing.Size(182, 20)
        Me.txtserialsend.TabIndex = 13
        '
        'lblserialsend
        '
        Me.lblserialsend.AutoSize = True
        Me.lblserialsend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblserialsend.Location = New System.Drawing.Point(10, 147)
        Me.lblserialsend.Name = "lblserialsend"
        Me.lblserialsend.Size = New System.Drawing.Size(74, 13)
        Me.lblserialsend.TabIndex = 14
        '
        'btnserialsend
        '
        Me.btnserialsend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnserialsend.Location = New System.Drawing.Point(201, 163)
        Me.btnserialsend.Name = "btnserialsend"
        Me.btnserialsend.Size = New System.Drawing.Size(54, 20)
        Me.btnserialsend.TabIndex = 15
        Me.btnserialsend.Text = "send"
        Me.btnserialsend.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(33, 62)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(59, 13)
        Me.Label37.TabIndex = 29
        Me.Label37.Text = "PE Version"
        '
        'cbModelLFO
        '
        Me.cbModelLFO.AutoSize = True
        Me.cbModelLFO.Enabled = False
        Me.cbModelLFO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelLFO.Location = New System.Drawing.Point(64, 40)
        Me.cbModelLFO.Name = "cbModelLFO"
        Me.cbModelLFO.Size = New System.Drawing.Size(46, 17)
        Me.cbModelLFO.TabIndex = 26
        Me.cbModelLFO.Text = "LFO"
        Me.cbModelLFO.UseVisualStyleBackColor = True
        '
        'cbModelALC
        '
        Me.cbModelALC.AutoSize = True
        Me.cbModelALC.Enabled = False
        Me.cbModelALC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelALC.Location = New System.Drawing.Point(120, 24)
        Me.cbModelALC.Name = "cbModelALC"
        Me.cbModelALC.Size = New System.Drawing.Size(46, 17)
        Me.cbModelALC.TabIndex = 2
        Me.cbModelALC.Text = "ALC"
        Me.cbModelALC.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(0, 44)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 13)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "Path:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label21.Location = New System.Drawing.Point(0, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 13)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "SN:"
        '
        'tbFWSerialNo
        '
        Me.tbFWSerialNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbFWSerialNo.Location = New System.Drawing.Point(36, 15)
        Me.tbFWSerialNo.MaxLength = 14
        Me.tbFWSerialNo.Name = "tbFWSerialNo"
        Me.tbFWSerialNo.Size = New System.Drawing.Size(91, 20)
        Me.tbFWSerialNo.TabIndex = 20
        Me.tbFWSerialNo.Text = "00000000000000"
        '
        'btnFWGetFile
        '
        Me.btnFWGetFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnFWGetFile.Location = New System.Drawing.Point(133, 15)
        Me.btnFWGetFile.Name = "btnFWGetFile"
        Me.btnFWGetFile.Size = New System.Drawing.Size(78, 21)
        Me.btnFWGetFile.TabIndex = 19
        Me.btnFWGetFile.Text = "get FW file"
        Me.btnFWGetFile.UseVisualStyleBackColor = True
        '
        'tbFWPath
        '
        Me.tbFWPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbFWPath.Location = New System.Drawing.Point(36, 41)
        Me.tbFWPath.Name = "tbFWPath"
        Me.tbFWPath.Size = New System.Drawing.Size(175, 20)
        Me.tbFWPath.TabIndex = 18
        Me.tbFWPath.Text = "Z:\Projects\APSIN3000\Software\Sine_Source_BETA\fw"
        '
        'btnSerialNo
        '
        Me.btnSerialNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSerialNo.Location = New System.Drawing.Point(160, 49)
        Me.btnSerialNo.Name = "btnSerialNo"
        Me.btnSerialNo.Size = New System.Drawing.Size(44, 23)
        Me.btnSerialNo.TabIndex = 1
        Me.btnSerialNo.Text = "send"
        Me.btnSerialNo.UseVisualStyleBackColor = True
        '
        'debugAPSINComm
        '
        Me.debugAPSINComm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.debugAPSINComm.Location = New System.Drawing.Point(102, 20)
        Me.debugAPSINComm.Name = "debugAPSINComm"
        Me.debugAPSINComm.Size = New System.Drawing.Size(69, 21)
        Me.debugAPSINComm.TabIndex = 30
        Me.debugAPSINComm.Text = "debug"
        Me.debugAPSINComm.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 86)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(91, 13)
        Me.Label38.TabIndex = 19
        Me.Label38.Text = "Command to AVR"
        '
        'btnAVRCmd
        '
        Me.btnAVRCmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAVRCmd.Location = New System.Drawing.Point(177, 103)
        Me.btnAVRCmd.Name = "btnAVRCmd"
        Me.btnAVRCmd.Size = New System.Drawing.Size(38, 21)
        Me.btnAVRCmd.TabIndex = 18
        Me.btnAVRCmd.Text = "send"
        Me.btnAVRCmd.UseVisualStyleBackColor = True
        '
        'btnDebugSend
        '
        Me.btnDebugSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDebugSend.Location = New System.Drawing.Point(177, 62)
        Me.btnDebugSend.Name = "btnDebugSend"
        Me.btnDebugSend.Size = New System.Drawing.Size(38, 21)
        Me.btnDebugSend.TabIndex = 0
        Me.btnDebugSend.Text = "send"
        Me.btnDebugSend.UseVisualStyleBackColor = True
        '
        'tbAVRCmd
        '
        Me.tbAVRCmd.Location = New System.Drawing.Point(6, 102)
        Me.tbAVRCmd.Name = "tbAVRCmd"
        Me.tbAVRCmd.Size = New System.Drawing.Size(165, 20)
        Me.tbAVRCmd.TabIndex = 0
        '
        'btnDisablePolling
        '
        Me.btnDisablePolling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDisablePolling.Location = New System.Drawing.Point(6, 21)
        Me.btnDisablePolling.Name = "btnDisablePolling"
        Me.btnDisablePolling.Size = New System.Drawing.Size(90, 21)
        Me.btnDisablePolling.TabIndex = 11
        Me.btnDisablePolling.Text = "disable Polling"
        Me.btnDisablePolling.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "SCPI command"
        '
        'tbSCPICmd
        '
        Me.tbSCPICmd.Location = New System.Drawing.Point(7, 61)
        Me.tbSCPICmd.Name = "tbSCPICmd"
        Me.tbSCPICmd.Size = New System.Drawing.Size(164, 20)
        Me.tbSCPICmd.TabIndex = 4
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "Exit"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Connect"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Network Configuration"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Find SIGNAL GENERATOR"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Connect"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Network Configuration"
        '
        'txtRecv
        '
        Me.txtRecv.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtRecv.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.txtRecv.Image = CType(resources.GetObject("txtRecv.Image"), System.Drawing.Image)
        Me.txtRecv.Name = "txtRecv"
        Me.txtRecv.Size = New System.Drawing.Size(20, 20)
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(4, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(144, 67)
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'ElbeNo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(772, 537)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(792, 580)
        Me.MinimumSize = New System.Drawing.Size(792, 580)
        Me.Name = "ElbeNo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SIGNAL GENERATOR GUI"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.pbaplogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Standard.ResumeLayout(False)
        Me.Standard.PerformLayout()
        Me.tabs.ResumeLayout(False)
        Me.tbctrl.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.panelStatusRunning.ResumeLayout(False)
        Me.panelStatusRunning.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gblancon.ResumeLayout(False)
        Me.gblancon.PerformLayout()
        Me.gbPort.ResumeLayout(False)
        Me.gbPort.PerformLayout()
        Me.tbCW.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbfrequency.ResumeLayout(False)
        Me.gbpower.ResumeLayout(False)
        Me.gbpower.PerformLayout()
        Me.tbFCP.ResumeLayout(False)
        Me.gbFCPBitMode.ResumeLayout(False)
        Me.gbFCPBitMode.PerformLayout()
        Me.gbFCPControlMode.ResumeLayout(False)
        Me.gbFCPControlMode.PerformLayout()
        Me.tbCW2.ResumeLayout(False)
        Me.tbCW2.PerformLayout()
        Me.gbPhase2.ResumeLayout(False)
        Me.gbPhase2.PerformLayout()
        Me.dpPhase1b.ResumeLayout(False)
        Me.dpPhase1b.PerformLayout()
        Me.gbFreq2.ResumeLayout(False)
        Me.gbFreq2.PerformLayout()
        Me.gbFreq1b.ResumeLayout(False)
        Me.gbFreq1b.PerformLayout()
        Me.tbsweep.ResumeLayout(False)
        Me.sweepTabGroup.ResumeLayout(False)
        Me.tbfsweep.ResumeLayout(False)
        Me.tbfsweep.PerformLayout()
        CType(Me.FrSwOffT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FrSwDwTi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FrSwPo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAlcSweFreq.ResumeLayout(False)
        Me.gbAlcSweFreq.PerformLayout()
        Me.gbrepetitionmode.ResumeLayout(False)
        Me.gbrepetitionmode.PerformLayout()
        CType(Me.FrSwRep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbsweepmode.ResumeLayout(False)
        Me.gbsweepmode.PerformLayout()
        Me.tbpsweep.ResumeLayout(False)
        Me.tbpsweep.PerformLayout()
        CType(Me.PwSwOfTi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PwSwDwTi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PwSwPo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAlcSwePow.ResumeLayout(False)
        Me.gbAlcSwePow.PerformLayout()
        Me.gbprepetitionmode.ResumeLayout(False)
        Me.gbprepetitionmode.PerformLayout()
        CType(Me.PwSwRep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbpsweepmode.ResumeLayout(False)
        Me.gbpsweepmode.PerformLayout()
        Me.tblsweep.ResumeLayout(False)
        Me.tblsweep.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.tbLSweepRep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAlcSweList.ResumeLayout(False)
        Me.gbAlcSweList.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.tbSyncSweep.ResumeLayout(False)
        Me.tbSyncSweep.PerformLayout()
        Me.tbMod.ResumeLayout(False)
        Me.tabs_front.ResumeLayout(False)
        Me.tbPulm.ResumeLayout(False)
        Me.tbPulm.PerformLayout()
        Me.gbPulmOutpBlanking.ResumeLayout(False)
        Me.gbPulmOutpBlanking.PerformLayout()
        Me.gbPulmAlcHold.ResumeLayout(False)
        Me.gbPulmAlcHold.PerformLayout()
        Me.PulmTrainPanel.ResumeLayout(False)
        Me.PulmTrainPanel.PerformLayout()
        Me.PulmWidPanel.ResumeLayout(False)
        Me.PulmWidPanel.PerformLayout()
        Me.PulmPerPanel.ResumeLayout(False)
        Me.PulmPerPanel.PerformLayout()
        Me.PulseSelectorBox.ResumeLayout(False)
        Me.PulseSelectorBox.PerformLayout()
        Me.gbextpulse.ResumeLayout(False)
        Me.gbextpulse.PerformLayout()
        Me.tbAM.ResumeLayout(False)
        Me.tbAM.PerformLayout()
        Me.amPanelSend.ResumeLayout(False)
        Me.amPanelSend.PerformLayout()
        Me.amPanelFreq.ResumeLayout(False)
        Me.amPanelFreq.PerformLayout()
        Me.amSourceBox.ResumeLayout(False)
        Me.amSourceBox.PerformLayout()
        Me.amShapeBox.ResumeLayout(False)
        Me.amShapeBox.PerformLayout()
        Me.tbFM.ResumeLayout(False)
        Me.tbFM.PerformLayout()
        Me.fmPanelFreq.ResumeLayout(False)
        Me.fmPanelFreq.PerformLayout()
        Me.fmShapeBox.ResumeLayout(False)
        Me.fmShapeBox.PerformLayout()
        Me.fmPanelSens.ResumeLayout(False)
        Me.fmPanelSens.PerformLayout()
        Me.fmSourBox.ResumeLayout(False)
        Me.fmSourBox.PerformLayout()
        Me.gbFm.ResumeLayout(False)
        Me.gbFm.PerformLayout()
        Me.tbPM.ResumeLayout(False)
        Me.tbPM.PerformLayout()
        Me.PmShapeBox.ResumeLayout(False)
        Me.PmShapeBox.PerformLayout()
        Me.pmSourceBox.ResumeLayout(False)
        Me.pmSourceBox.PerformLayout()
        Me.pmPanelSens.ResumeLayout(False)
        Me.pmPanelSens.PerformLayout()
        Me.pmPanelFreq.ResumeLayout(False)
        Me.pmPanelFreq.PerformLayout()
        Me.tbCHIRP.ResumeLayout(False)
        Me.tbCHIRP.PerformLayout()
        Me.chirpDirBOx.ResumeLayout(False)
        Me.chirpDirBOx.PerformLayout()
        Me.ChirpRepetitionPeriodPanel.ResumeLayout(False)
        Me.ChirpRepetitionPeriodPanel.PerformLayout()
        Me.chirPanelCount.ResumeLayout(False)
        Me.chirPanelCount.PerformLayout()
        CType(Me.chirpCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.chirPanelFreq.ResumeLayout(False)
        Me.chirPanelFreq.PerformLayout()
        Me.chirpPanelSpan.ResumeLayout(False)
        Me.chirpPanelSpan.PerformLayout()
        Me.chirpPanelTime.ResumeLayout(False)
        Me.chirpPanelTime.PerformLayout()
        Me.tbVOR.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.gb_vor_rep_mode.ResumeLayout(False)
        Me.gb_vor_rep_mode.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.tbILS.ResumeLayout(False)
        Me.tbILS.PerformLayout()
        Me.gb_ils_rep_mode.ResumeLayout(False)
        Me.gb_ils_rep_mode.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.gpLocalizer.ResumeLayout(False)
        Me.gpLocalizer.PerformLayout()
        Me.gpGlidePath.ResumeLayout(False)
        Me.gpGlidePath.PerformLayout()
        Me.tab_dme.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.gb_dme_filter.ResumeLayout(False)
        Me.gb_dme_filter.PerformLayout()
        Me.tbReference.ResumeLayout(False)
        Me.gb_clk_output.ResumeLayout(False)
        Me.gb_clk_output.PerformLayout()
        Me.gpRefOutp2.ResumeLayout(False)
        Me.gpRefOutp2.PerformLayout()
        Me.gpRefSel2.ResumeLayout(False)
        Me.gpRefSel2.PerformLayout()
        Me.panelRef2.ResumeLayout(False)
        Me.panelRef2.PerformLayout()
        CType(Me.ext_ref_2_locked_status, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelRef.ResumeLayout(False)
        Me.panelRef.PerformLayout()
        CType(Me.ext_ref_locked_status, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpRefOutp.ResumeLayout(False)
        Me.gpRefOutp.PerformLayout()
        Me.gpRefSel.ResumeLayout(False)
        Me.gpRefSel.PerformLayout()
        Me.tbTrigger.ResumeLayout(False)
        Me.groupbox_trigger_output_polarity.ResumeLayout(False)
        Me.groupbox_trigger_output_polarity.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.groupbox_trigger_output.ResumeLayout(False)
        Me.groupbox_trigger_output.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.event_counter_groupbox.ResumeLayout(False)
        Me.event_counter_groupbox.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.groupbox_trigger_edge.ResumeLayout(False)
        Me.groupbox_trigger_edge.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tbLFO.ResumeLayout(False)
        Me.gbLfoSour.ResumeLayout(False)
        Me.gbLfoSour.PerformLayout()
        Me.gbLfoLfg.ResumeLayout(False)
        Me.gbLfoLfg.PerformLayout()
        Me.TabPageDebug.ResumeLayout(False)
        Me.tCalibrateAndDebug.ResumeLayout(False)
        Me.tbXCalibrate.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.tbXDebug.ResumeLayout(False)
        Me.tbXDebug.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.tbXDebug2.ResumeLayout(False)
        Me.tbXDebug2.PerformLayout()
        Me.gbDIO.ResumeLayout(False)
        Me.gbDIO.PerformLayout()
        Me.tbSerialNum.ResumeLayout(False)
        Me.ch4SerialNum.ResumeLayout(False)
        Me.ch4SerialNum.PerformLayout()
        Me.ch2SerialNum.ResumeLayout(False)
        Me.ch2SerialNum.PerformLayout()
        Me.ch3SerialNum.ResumeLayout(False)
        Me.ch3SerialNum.PerformLayout()
        Me.ch1SerialNum.ResumeLayout(False)
        Me.ch1SerialNum.PerformLayout()
        Me.unitSerialNum.ResumeLayout(False)
        Me.unitSerialNum.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
