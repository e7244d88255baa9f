Partial Class SyncSweep
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SyncSweepCh8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Apc_small14 = New apcontrol.apc_small()
        Me.Apc_small15 = New apcontrol.apc_small()
        Me.SyncSweepCh7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Apc_small12 = New apcontrol.apc_small()
        Me.Apc_small13 = New apcontrol.apc_small()
        Me.SyncSweepCh6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Apc_small10 = New apcontrol.apc_small()
        Me.Apc_small11 = New apcontrol.apc_small()
        Me.SyncSweepCh5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Apc_small8 = New apcontrol.apc_small()
        Me.Apc_small9 = New apcontrol.apc_small()
        Me.SyncSweepCh4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Apc_small6 = New apcontrol.apc_small()
        Me.Apc_small7 = New apcontrol.apc_small()
        Me.SyncSweepCh3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Apc_small4 = New apcontrol.apc_small()
        Me.Apc_small5 = New apcontrol.apc_small()
        Me.SyncSweepCh2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Apc_small2 = New apcontrol.apc_small()
        Me.Apc_small3 = New apcontrol.apc_small()
        Me.SyncSweepCh1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblstopfsweep = New System.Windows.Forms.Label()
        Me.lblstartfsweep = New System.Windows.Forms.Label()
        Me.Apc_small1 = New apcontrol.apc_small()
        Me.Apc_small0 = New apcontrol.apc_small()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PowerSweepCh8 = New System.Windows.Forms.GroupBox()
        Me.Apc_small29 = New apcontrol.apc_small()
        Me.Apc_small30 = New apcontrol.apc_small()
        Me.GroupBox43 = New System.Windows.Forms.GroupBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.PowerSweepCh7 = New System.Windows.Forms.GroupBox()
        Me.Apc_small27 = New apcontrol.apc_small()
        Me.Apc_small28 = New apcontrol.apc_small()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.PowerSweepCh6 = New System.Windows.Forms.GroupBox()
        Me.Apc_small25 = New apcontrol.apc_small()
        Me.Apc_small26 = New apcontrol.apc_small()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.PowerSweepCh5 = New System.Windows.Forms.GroupBox()
        Me.Apc_small23 = New apcontrol.apc_small()
        Me.Apc_small24 = New apcontrol.apc_small()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.PowerSweepCh4 = New System.Windows.Forms.GroupBox()
        Me.Apc_small21 = New apcontrol.apc_small()
        Me.Apc_small22 = New apcontrol.apc_small()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.PowerSweepCh3 = New System.Windows.Forms.GroupBox()
        Me.Apc_small19 = New apcontrol.apc_small()
        Me.Apc_small20 = New apcontrol.apc_small()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.PowerSweepCh2 = New System.Windows.Forms.GroupBox()
        Me.Apc_small17 = New apcontrol.apc_small()
        Me.Apc_small18 = New apcontrol.apc_small()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PowerSweepCh1 = New System.Windows.Forms.GroupBox()
        Me.Apc_small16 = New apcontrol.apc_small()
        Me.apPowStar = New apcontrol.apc_small()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ListSweepCh2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox71 = New System.Windows.Forms.GroupBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.GroupBox51 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListSweepCh8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox77 = New System.Windows.Forms.GroupBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.GroupBox68 = New System.Windows.Forms.GroupBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.GroupBox69 = New System.Windows.Forms.GroupBox()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.ListSweepCh7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox76 = New System.Windows.Forms.GroupBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.GroupBox65 = New System.Windows.Forms.GroupBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.GroupBox66 = New System.Windows.Forms.GroupBox()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.ListSweepCh6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox75 = New System.Windows.Forms.GroupBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.GroupBox62 = New System.Windows.Forms.GroupBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.GroupBox63 = New System.Windows.Forms.GroupBox()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.ListSweepCh5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox74 = New System.Windows.Forms.GroupBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.GroupBox59 = New System.Windows.Forms.GroupBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.GroupBox60 = New System.Windows.Forms.GroupBox()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ListSweepCh4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox73 = New System.Windows.Forms.GroupBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox56 = New System.Windows.Forms.GroupBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.GroupBox57 = New System.Windows.Forms.GroupBox()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ListSweepCh3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox72 = New System.Windows.Forms.GroupBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.GroupBox53 = New System.Windows.Forms.GroupBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.GroupBox54 = New System.Windows.Forms.GroupBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListSweepCh1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox70 = New System.Windows.Forms.GroupBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.GroupBox47 = New System.Windows.Forms.GroupBox()
        Me.cbPowModeList = New System.Windows.Forms.CheckBox()
        Me.cbFreqModeList = New System.Windows.Forms.CheckBox()
        Me.GroupBox48 = New System.Windows.Forms.GroupBox()
        Me.rbLsweepRand = New System.Windows.Forms.RadioButton()
        Me.rbLsweepUp = New System.Windows.Forms.RadioButton()
        Me.rbLsweepDown = New System.Windows.Forms.RadioButton()
        Me.btnListEditor = New System.Windows.Forms.Button()
        Me.btnsweep = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.syncSweepChEnableCb1 = New System.Windows.Forms.GroupBox()
        Me.syncSweepChEnableCb2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.syncSweepChEnableCb3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.syncSweepChEnableCb4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.syncSweepChEnableCb5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.syncSweepChEnableCb6 = New System.Windows.Forms.GroupBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.syncSweepChEnableCb7 = New System.Windows.Forms.GroupBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.syncSweepChEnableCb8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.On_Time = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Off_Time = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.gbrepetitionmode = New System.Windows.Forms.GroupBox()
        Me.FrSwInf = New System.Windows.Forms.CheckBox()
        Me.FrSwRep = New System.Windows.Forms.TextBox()
        Me.gbsweepmode = New System.Windows.Forms.GroupBox()
        Me.FrSwRand = New System.Windows.Forms.CheckBox()
        Me.rblog = New System.Windows.Forms.RadioButton()
        Me.rblinear = New System.Windows.Forms.RadioButton()
        Me.gbAlcSweFreq = New System.Windows.Forms.GroupBox()
        Me.rbAlcHold_SweFreq = New System.Windows.Forms.RadioButton()
        Me.rbAlcOn_SweFreq = New System.Windows.Forms.RadioButton()
        Me.gpSyncSweepBlan = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.GroupBox78 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.gpSyncSweepBlan2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.off_time_units = New System.Windows.Forms.Button()
        Me.on_time_units = New System.Windows.Forms.Button()
        Me.GroupBox45 = New System.Windows.Forms.GroupBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SyncSweepCh8.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.SyncSweepCh7.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.SyncSweepCh6.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.SyncSweepCh5.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.SyncSweepCh4.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.SyncSweepCh3.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.SyncSweepCh2.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.SyncSweepCh1.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PowerSweepCh8.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.PowerSweepCh7.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.PowerSweepCh6.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.PowerSweepCh5.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.PowerSweepCh4.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.PowerSweepCh3.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.PowerSweepCh2.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.PowerSweepCh1.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ListSweepCh2.SuspendLayout()
        Me.GroupBox71.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.ListSweepCh8.SuspendLayout()
        Me.GroupBox77.SuspendLayout()
        Me.GroupBox68.SuspendLayout()
        Me.GroupBox69.SuspendLayout()
        Me.ListSweepCh7.SuspendLayout()
        Me.GroupBox76.SuspendLayout()
        Me.GroupBox65.SuspendLayout()
        Me.GroupBox66.SuspendLayout()
        Me.ListSweepCh6.SuspendLayout()
        Me.GroupBox75.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.GroupBox63.SuspendLayout()
        Me.ListSweepCh5.SuspendLayout()
        Me.GroupBox74.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        Me.GroupBox60.SuspendLayout()
        Me.ListSweepCh4.SuspendLayout()
        Me.GroupBox73.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.ListSweepCh3.SuspendLayout()
        Me.GroupBox72.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.ListSweepCh1.SuspendLayout()
        Me.GroupBox70.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.syncSweepChEnableCb1.SuspendLayout()
        Me.syncSweepChEnableCb2.SuspendLayout()
        Me.syncSweepChEnableCb3.SuspendLayout()
        Me.syncSweepChEnableCb4.SuspendLayout()
        Me.syncSweepChEnableCb5.SuspendLayout()
        Me.syncSweepChEnableCb6.SuspendLayout()
        Me.syncSweepChEnableCb7.SuspendLayout()
        Me.syncSweepChEnableCb8.SuspendLayout()
        Me.gbrepetitionmode.SuspendLayout()
        Me.gbsweepmode.SuspendLayout()
        Me.gbAlcSweFreq.SuspendLayout()
        Me.gpSyncSweepBlan.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox78.SuspendLayout()
        Me.gpSyncSweepBlan2.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1043, 540)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.SyncSweepCh8)
        Me.TabPage1.Controls.Add(Me.SyncSweepCh7)
        Me.TabPage1.Controls.Add(Me.SyncSweepCh6)
        Me.TabPage1.Controls.Add(Me.SyncSweepCh5)
        Me.TabPage1.Controls.Add(Me.SyncSweepCh4)
        Me.TabPage1.Controls.Add(Me.SyncSweepCh3)
        Me.TabPage1.Controls.Add(Me.SyncSweepCh2)
        Me.TabPage1.Controls.Add(Me.SyncSweepCh1)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1035, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Freq Sweep"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SyncSweepCh8
        '
        Me.SyncSweepCh8.Controls.Add(Me.GroupBox25)
        Me.SyncSweepCh8.Controls.Add(Me.Label13)
        Me.SyncSweepCh8.Controls.Add(Me.Label14)
        Me.SyncSweepCh8.Controls.Add(Me.Apc_small14)
        Me.SyncSweepCh8.Controls.Add(Me.Apc_small15)
        Me.SyncSweepCh8.Location = New System.Drawing.Point(16, 892)
        Me.SyncSweepCh8.Name = "SyncSweepCh8"
        Me.SyncSweepCh8.Size = New System.Drawing.Size(963, 120)
        Me.SyncSweepCh8.TabIndex = 135
        Me.SyncSweepCh8.TabStop = False
        Me.SyncSweepCh8.Text = "Channel 8"
        Me.SyncSweepCh8.Visible = False
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.TextBox12)
        Me.GroupBox25.Controls.Add(Me.Label31)
        Me.GroupBox25.Location = New System.Drawing.Point(767, 32)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox25.TabIndex = 160
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Delay after trigger :"
        Me.GroupBox25.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(17, 35)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(53, 24)
        Me.TextBox12.TabIndex = 156
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(76, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(28, 17)
        Me.Label31.TabIndex = 158
        Me.Label31.Text = "ms"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(400, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 132
        Me.Label13.Text = "Stop Frequency"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 13)
        Me.Label14.TabIndex = 134
        Me.Label14.Text = "Start Frequency"
        '
        'Apc_small14
        '
        Me.Apc_small14.DigitGroup = True
        Me.Apc_small14.DigitsInt = 11
        Me.Apc_small14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small14.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small14.MaxVal = 20000000000.0R
        Me.Apc_small14.MinStep = 0.0R
        Me.Apc_small14.MinVal = 1000.0R
        Me.Apc_small14.Name = "Apc_small14"
        Me.Apc_small14.ShowUnit = True
        Me.Apc_small14.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small14.TabIndex = 133
        Me.Apc_small14.UnitLabel = "Hz"
        '
        'Apc_small15
        '
        Me.Apc_small15.DigitGroup = True
        Me.Apc_small15.DigitsInt = 11
        Me.Apc_small15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small15.Location = New System.Drawing.Point(19, 32)
        Me.Apc_small15.MaxVal = 20000000000.0R
        Me.Apc_small15.MinStep = 0.0R
        Me.Apc_small15.MinVal = 1000.0R
        Me.Apc_small15.Name = "Apc_small15"
        Me.Apc_small15.ShowUnit = True
        Me.Apc_small15.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small15.TabIndex = 132
        Me.Apc_small15.UnitLabel = "Hz"
        '
        'SyncSweepCh7
        '
        Me.SyncSweepCh7.Controls.Add(Me.GroupBox24)
        Me.SyncSweepCh7.Controls.Add(Me.Label11)
        Me.SyncSweepCh7.Controls.Add(Me.Label12)
        Me.SyncSweepCh7.Controls.Add(Me.Apc_small12)
        Me.SyncSweepCh7.Controls.Add(Me.Apc_small13)
        Me.SyncSweepCh7.Location = New System.Drawing.Point(16, 762)
        Me.SyncSweepCh7.Name = "SyncSweepCh7"
        Me.SyncSweepCh7.Size = New System.Drawing.Size(963, 120)
        Me.SyncSweepCh7.TabIndex = 135
        Me.SyncSweepCh7.TabStop = False
        Me.SyncSweepCh7.Text = "Channel 7"
        Me.SyncSweepCh7.Visible = False
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.TextBox11)
        Me.GroupBox24.Controls.Add(Me.Label30)
        Me.GroupBox24.Location = New System.Drawing.Point(767, 32)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox24.TabIndex = 160
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Delay after trigger :"
        Me.GroupBox24.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(17, 35)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(53, 24)
        Me.TextBox11.TabIndex = 156
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(76, 40)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(28, 17)
        Me.Label30.TabIndex = 158
        Me.Label30.Text = "ms"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(400, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 132
        Me.Label11.Text = "Stop Frequency"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 13)
        Me.Label12.TabIndex = 134
        Me.Label12.Text = "Start Frequency"
        '
        'Apc_small12
        '
        Me.Apc_small12.DigitGroup = True
        Me.Apc_small12.DigitsInt = 11
        Me.Apc_small12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small12.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small12.MaxVal = 20000000000.0R
        Me.Apc_small12.MinStep = 0.0R
        Me.Apc_small12.MinVal = 1000.0R
        Me.Apc_small12.Name = "Apc_small12"
        Me.Apc_small12.ShowUnit = True
        Me.Apc_small12.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small12.TabIndex = 133
        Me.Apc_small12.UnitLabel = "Hz"
        '
        'Apc_small13
        '
        Me.Apc_small13.DigitGroup = True
        Me.Apc_small13.DigitsInt = 11
        Me.Apc_small13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small13.Location = New System.Drawing.Point(19, 32)
        Me.Apc_small13.MaxVal = 20000000000.0R
        Me.Apc_small13.MinStep = 0.0R
        Me.Apc_small13.MinVal = 1000.0R
        Me.Apc_small13.Name = "Apc_small13"
        Me.Apc_small13.ShowUnit = True
        Me.Apc_small13.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small13.TabIndex = 132
        Me.Apc_small13.UnitLabel = "Hz"
        '
        'SyncSweepCh6
        '
        Me.SyncSweepCh6.Controls.Add(Me.GroupBox23)
        Me.SyncSweepCh6.Controls.Add(Me.Label9)
        Me.SyncSweepCh6.Controls.Add(Me.Label10)
        Me.SyncSweepCh6.Controls.Add(Me.Apc_small10)
        Me.SyncSweepCh6.Controls.Add(Me.Apc_small11)
        Me.SyncSweepCh6.Location = New System.Drawing.Point(16, 636)
        Me.SyncSweepCh6.Name = "SyncSweepCh6"
        Me.SyncSweepCh6.Size = New System.Drawing.Size(963, 120)
        Me.SyncSweepCh6.TabIndex = 135
        Me.SyncSweepCh6.TabStop = False
        Me.SyncSweepCh6.Text = "Channel 6"
        Me.SyncSweepCh6.Visible = False
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.TextBox10)
        Me.GroupBox23.Controls.Add(Me.Label29)
        Me.GroupBox23.Location = New System.Drawing.Point(767, 32)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox23.TabIndex = 160
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Delay after trigger :"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(17, 35)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(53, 24)
        Me.TextBox10.TabIndex = 156
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(76, 40)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(28, 17)
        Me.Label29.TabIndex = 158
        Me.Label29.Text = "ms"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(400, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 13)
        Me.Label9.TabIndex = 132
        Me.Label9.Text = "Stop Frequency"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 134
        Me.Label10.Text = "Start Frequency"
        '
        'Apc_small10
        '
        Me.Apc_small10.DigitGroup = True
        Me.Apc_small10.DigitsInt = 11
        Me.Apc_small10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small10.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small10.MaxVal = 20000000000.0R
        Me.Apc_small10.MinStep = 0.0R
        Me.Apc_small10.MinVal = 1000.0R
        Me.Apc_small10.Name = "Apc_small10"
        Me.Apc_small10.ShowUnit = True
        Me.Apc_small10.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small10.TabIndex = 133
        Me.Apc_small10.UnitLabel = "Hz"
        '
        'Apc_small11
        '
        Me.Apc_small11.DigitGroup = True
        Me.Apc_small11.DigitsInt = 11
        Me.Apc_small11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small11.Location = New System.Drawing.Point(19, 32)
        Me.Apc_small11.MaxVal = 20000000000.0R
        Me.Apc_small11.MinStep = 0.0R
        Me.Apc_small11.MinVal = 1000.0R
        Me.Apc_small11.Name = "Apc_small11"
        Me.Apc_small11.ShowUnit = True
        Me.Apc_small11.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small11.TabIndex = 132
        Me.Apc_small11.UnitLabel = "Hz"
        '
        'SyncSweepCh5
        '
        Me.SyncSweepCh5.Controls.Add(Me.GroupBox22)
        Me.SyncSweepCh5.Controls.Add(Me.Label7)
        Me.SyncSweepCh5.Controls.Add(Me.Label8)
        Me.SyncSweepCh5.Controls.Add(Me.Apc_small8)
        Me.SyncSweepCh5.Controls.Add(Me.Apc_small9)
        Me.SyncSweepCh5.Location = New System.Drawing.Point(16, 510)
        Me.SyncSweepCh5.Name = "SyncSweepCh5"
        Me.SyncSweepCh5.Size = New System.Drawing.Size(963, 120)
        Me.SyncSweepCh5.TabIndex = 135
        Me.SyncSweepCh5.TabStop = False
        Me.SyncSweepCh5.Text = "Channel 5"
        Me.SyncSweepCh5.Visible = False
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.TextBox9)
        Me.GroupBox22.Controls.Add(Me.Label28)
        Me.GroupBox22.Location = New System.Drawing.Point(767, 32)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox22.TabIndex = 160
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Delay after trigger :"
        Me.GroupBox22.Visible = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(17, 35)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(53, 24)
        Me.TextBox9.TabIndex = 156
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(76, 40)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 17)
        Me.Label28.TabIndex = 158
        Me.Label28.Text = "ms"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(400, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 132
        Me.Label7.Text = "Stop Frequency"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Start Frequency"
        '
        'Apc_small8
        '
        Me.Apc_small8.DigitGroup = True
        Me.Apc_small8.DigitsInt = 11
        Me.Apc_small8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small8.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small8.MaxVal = 20000000000.0R
        Me.Apc_small8.MinStep = 0.0R
        Me.Apc_small8.MinVal = 1000.0R
        Me.Apc_small8.Name = "Apc_small8"
        Me.Apc_small8.ShowUnit = True
        Me.Apc_small8.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small8.TabIndex = 133
        Me.Apc_small8.UnitLabel = "Hz"
        '
        'Apc_small9
        '
        Me.Apc_small9.DigitGroup = True
        Me.Apc_small9.DigitsInt = 11
        Me.Apc_small9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small9.Location = New System.Drawing.Point(19, 32)
        Me.Apc_small9.MaxVal = 20000000000.0R
        Me.Apc_small9.MinStep = 0.0R
        Me.Apc_small9.MinVal = 1000.0R
        Me.Apc_small9.Name = "Apc_small9"
        Me.Apc_small9.ShowUnit = True
        Me.Apc_small9.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small9.TabIndex = 132
        Me.Apc_small9.UnitLabel = "Hz"
        '
        'SyncSweepCh4
        '
        Me.SyncSweepCh4.Controls.Add(Me.GroupBox21)
        Me.SyncSweepCh4.Controls.Add(Me.Label5)
        Me.SyncSweepCh4.Controls.Add(Me.Label6)
        Me.SyncSweepCh4.Controls.Add(Me.Apc_small6)
        Me.SyncSweepCh4.Controls.Add(Me.Apc_small7)
        Me.SyncSweepCh4.Location = New System.Drawing.Point(16, 384)
        Me.SyncSweepCh4.Name = "SyncSweepCh4"
        Me.SyncSweepCh4.Size = New System.Drawing.Size(963, 120)
        Me.SyncSweepCh4.TabIndex = 135
        Me.SyncSweepCh4.TabStop = False
        Me.SyncSweepCh4.Text = "Channel 4"
        Me.SyncSweepCh4.Visible = False
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.TextBox8)
        Me.GroupBox21.Controls.Add(Me.Label27)
        Me.GroupBox21.Location = New System.Drawing.Point(767, 32)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox21.TabIndex = 160
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Delay after trigger"
        Me.GroupBox21.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(17, 35)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(53, 24)
        Me.TextBox8.TabIndex = 156
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(76, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(28, 17)
        Me.Label27.TabIndex = 158
        Me.Label27.Text = "ms"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(400, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 132
        Me.Label5.Text = "Stop Frequency"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 134
        Me.Label6.Text = "Start Frequency"
        '
        'Apc_small6
        '
        Me.Apc_small6.DigitGroup = True
        Me.Apc_small6.DigitsInt = 11
        Me.Apc_small6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small6.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small6.MaxVal = 20000000000.0R
        Me.Apc_small6.MinStep = 0.0R
        Me.Apc_small6.MinVal = 1000.0R
        Me.Apc_small6.Name = "Apc_small6"
        Me.Apc_small6.ShowUnit = True
        Me.Apc_small6.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small6.TabIndex = 133
        Me.Apc_small6.UnitLabel = "Hz"
        '
        'Apc_small7
        '
        Me.Apc_small7.DigitGroup = True
        Me.Apc_small7.DigitsInt = 11
        Me.Apc_small7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small7.Location = New System.Drawing.Point(19, 32)
        Me.Apc_small7.MaxVal = 20000000000.0R
        Me.Apc_small7.MinStep = 0.0R
        Me.Apc_small7.MinVal = 1000.0R
        Me.Apc_small7.Name = "Apc_small7"
        Me.Apc_small7.ShowUnit = True
        Me.Apc_small7.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small7.TabIndex = 132
        Me.Apc_small7.UnitLabel = "Hz"
        '
        'SyncSweepCh3
        '
        Me.SyncSweepCh3.Controls.Add(Me.GroupBox20)
        Me.SyncSweepCh3.Controls.Add(Me.Label3)
        Me.SyncSweepCh3.Controls.Add(Me.Label4)
        Me.SyncSweepCh3.Controls.Add(Me.Apc_small4)
        Me.SyncSweepCh3.Controls.Add(Me.Apc_small5)
        Me.SyncSweepCh3.Location = New System.Drawing.Point(16, 258)
        Me.SyncSweepCh3.Name = "SyncSweepCh3"
        Me.SyncSweepCh3.Size = New System.Drawing.Size(963, 120)
        Me.SyncSweepCh3.TabIndex = 135
        Me.SyncSweepCh3.TabStop = False
        Me.SyncSweepCh3.Text = "Channel 3"
        Me.SyncSweepCh3.Visible = False
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.TextBox7)
        Me.GroupBox20.Controls.Add(Me.Label26)
        Me.GroupBox20.Location = New System.Drawing.Point(767, 32)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox20.TabIndex = 160
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Delay after trigger"
        Me.GroupBox20.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(17, 35)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(53, 24)
        Me.TextBox7.TabIndex = 156
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(76, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(28, 17)
        Me.Label26.TabIndex = 158
        Me.Label26.Text = "ms"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(400, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 132
        Me.Label3.Text = "Stop Frequency"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "Start Frequency"
        '
        'Apc_small4
        '
        Me.Apc_small4.DigitGroup = True
        Me.Apc_small4.DigitsInt = 11
        Me.Apc_small4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small4.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small4.MaxVal = 20000000000.0R
        Me.Apc_small4.MinStep = 0.0R
        Me.Apc_small4.MinVal = 1000.0R
        Me.Apc_small4.Name = "Apc_small4"
        Me.Apc_small4.ShowUnit = True
        Me.Apc_small4.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small4.TabIndex = 133
        Me.Apc_small4.UnitLabel = "Hz"
        '
        'Apc_small5
        '
        Me.Apc_small5.DigitGroup = True
        Me.Apc_small5.DigitsInt = 11
        Me.Apc_small5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small5.Location = New System.Drawing.Point(19, 32)
        Me.Apc_small5.MaxVal = 20000000000.0R
        Me.Apc_small5.MinStep = 0.0R
        Me.Apc_small5.MinVal = 1000.0R
        Me.Apc_small5.Name = "Apc_small5"
        Me.Apc_small5.ShowUnit = True
        Me.Apc_small5.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small5.TabIndex = 132
        Me.Apc_small5.UnitLabel = "Hz"
        '
        'SyncSweepCh2
        '
        Me.SyncSweepCh2.Controls.Add(Me.GroupBox19)
        Me.SyncSweepCh2.Controls.Add(Me.Label1)
        Me.SyncSweepCh2.Controls.Add(Me.Label2)
        Me.SyncSweepCh2.Controls.Add(Me.Apc_small2)
        Me.SyncSweepCh2.Controls.Add(Me.Apc_small3)
        Me.SyncSweepCh2.Location = New System.Drawing.Point(16, 132)
        Me.SyncSweepCh2.Name = "SyncSweepCh2"
        Me.SyncSweepCh2.Size = New System.Drawing.Size(963, 120)
        Me.SyncSweepCh2.TabIndex = 135
        Me.SyncSweepCh2.TabStop = False
        Me.SyncSweepCh2.Text = "Channel 2"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.TextBox6)
        Me.GroupBox19.Controls.Add(Me.Label25)
        Me.GroupBox19.Location = New System.Drawing.Point(767, 32)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox19.TabIndex = 160
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Delay after trigger"
        Me.GroupBox19.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(17, 35)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(53, 24)
        Me.TextBox6.TabIndex = 156
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(76, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(28, 17)
        Me.Label25.TabIndex = 158
        Me.Label25.Text = "ms"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(400, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 132
        Me.Label1.Text = "Stop Frequency"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "Start Frequency"
        '
        'Apc_small2
        '
        Me.Apc_small2.DigitGroup = True
        Me.Apc_small2.DigitsInt = 11
        Me.Apc_small2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small2.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small2.MaxVal = 20000000000.0R
        Me.Apc_small2.MinStep = 0.0R
        Me.Apc_small2.MinVal = 1000.0R
        Me.Apc_small2.Name = "Apc_small2"
        Me.Apc_small2.ShowUnit = True
        Me.Apc_small2.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small2.TabIndex = 133
        Me.Apc_small2.UnitLabel = "Hz"
        '
        'Apc_small3
        '
        Me.Apc_small3.DigitGroup = True
        Me.Apc_small3.DigitsInt = 11
        Me.Apc_small3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small3.Location = New System.Drawing.Point(19, 32)
        Me.Apc_small3.MaxVal = 20000000000.0R
        Me.Apc_small3.MinStep = 0.0R
        Me.Apc_small3.MinVal = 1000.0R
        Me.Apc_small3.Name = "Apc_small3"
        Me.Apc_small3.ShowUnit = True
        Me.Apc_small3.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small3.TabIndex = 132
        Me.Apc_small3.UnitLabel = "Hz"
        '
        'SyncSweepCh1
        '
        Me.SyncSweepCh1.Controls.Add(Me.GroupBox18)
        Me.SyncSweepCh1.Controls.Add(Me.lblstopfsweep)
        Me.SyncSweepCh1.Controls.Add(Me.lblstartfsweep)
        Me.SyncSweepCh1.Controls.Add(Me.Apc_small1)
        Me.SyncSweepCh1.Controls.Add(Me.Apc_small0)
        Me.SyncSweepCh1.Location = New System.Drawing.Point(16, 6)
        Me.SyncSweepCh1.Name = "SyncSweepCh1"
        Me.SyncSweepCh1.Size = New System.Drawing.Size(963, 120)
        Me.SyncSweepCh1.TabIndex = 131
        Me.SyncSweepCh1.TabStop = False
        Me.SyncSweepCh1.Text = "Channel 1"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.TextBox5)
        Me.GroupBox18.Controls.Add(Me.Label24)
        Me.GroupBox18.Location = New System.Drawing.Point(767, 28)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox18.TabIndex = 159
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Delay after trigger"
        Me.GroupBox18.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(17, 35)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(53, 24)
        Me.TextBox5.TabIndex = 156
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(76, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(28, 17)
        Me.Label24.TabIndex = 158
        Me.Label24.Text = "ms"
        '
        'lblstopfsweep
        '
        Me.lblstopfsweep.AutoSize = True
        Me.lblstopfsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstopfsweep.Location = New System.Drawing.Point(400, 16)
        Me.lblstopfsweep.Name = "lblstopfsweep"
        Me.lblstopfsweep.Size = New System.Drawing.Size(82, 13)
        Me.lblstopfsweep.TabIndex = 132
        Me.lblstopfsweep.Text = "Stop Frequency"
        '
        'lblstartfsweep
        '
        Me.lblstartfsweep.AutoSize = True
        Me.lblstartfsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstartfsweep.Location = New System.Drawing.Point(16, 16)
        Me.lblstartfsweep.Name = "lblstartfsweep"
        Me.lblstartfsweep.Size = New System.Drawing.Size(82, 13)
        Me.lblstartfsweep.TabIndex = 134
        Me.lblstartfsweep.Text = "Start Frequency"
        '
        'Apc_small1
        '
        Me.Apc_small1.DigitGroup = True
        Me.Apc_small1.DigitsInt = 11
        Me.Apc_small1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small1.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small1.MaxVal = 20000000000.0R
        Me.Apc_small1.MinStep = 0.0R
        Me.Apc_small1.MinVal = 1000.0R
        Me.Apc_small1.Name = "Apc_small1"
        Me.Apc_small1.ShowUnit = True
        Me.Apc_small1.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small1.TabIndex = 133
        Me.Apc_small1.UnitLabel = "Hz"
        '
        'Apc_small0
        '
        Me.Apc_small0.DigitGroup = True
        Me.Apc_small0.DigitsInt = 11
        Me.Apc_small0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small0.Location = New System.Drawing.Point(19, 32)
        Me.Apc_small0.MaxVal = 20000000000.0R
        Me.Apc_small0.MinStep = 0.0R
        Me.Apc_small0.MinVal = 1000.0R
        Me.Apc_small0.Name = "Apc_small0"
        Me.Apc_small0.ShowUnit = True
        Me.Apc_small0.Size = New System.Drawing.Size(340, 82)
        Me.Apc_small0.TabIndex = 132
        Me.Apc_small0.UnitLabel = "Hz"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.PowerSweepCh8)
        Me.TabPage2.Controls.Add(Me.PowerSweepCh7)
        Me.TabPage2.Controls.Add(Me.PowerSweepCh6)
        Me.TabPage2.Controls.Add(Me.PowerSweepCh5)
        Me.TabPage2.Controls.Add(Me.PowerSweepCh4)
        Me.TabPage2.Controls.Add(Me.PowerSweepCh3)
        Me.TabPage2.Controls.Add(Me.PowerSweepCh2)
        Me.TabPage2.Controls.Add(Me.PowerSweepCh1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1035, 514)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pow Sweep"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PowerSweepCh8
        '
        Me.PowerSweepCh8.Controls.Add(Me.Apc_small29)
        Me.PowerSweepCh8.Controls.Add(Me.Apc_small30)
        Me.PowerSweepCh8.Controls.Add(Me.GroupBox43)
        Me.PowerSweepCh8.Controls.Add(Me.Label55)
        Me.PowerSweepCh8.Controls.Add(Me.Label56)
        Me.PowerSweepCh8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerSweepCh8.Location = New System.Drawing.Point(16, 891)
        Me.PowerSweepCh8.Name = "PowerSweepCh8"
        Me.PowerSweepCh8.Size = New System.Drawing.Size(963, 120)
        Me.PowerSweepCh8.TabIndex = 163
        Me.PowerSweepCh8.TabStop = False
        Me.PowerSweepCh8.Text = "Channel 8"
        Me.PowerSweepCh8.Visible = False
        '
        'Apc_small29
        '
        Me.Apc_small29.DigitsFrac = 1
        Me.Apc_small29.DigitsInt = 3
        Me.Apc_small29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small29.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small29.MaxVal = 1.0R
        Me.Apc_small29.MinStep = 0.0R
        Me.Apc_small29.MinVal = 0.0R
        Me.Apc_small29.Name = "Apc_small29"
        Me.Apc_small29.ShowUnit = True
        Me.Apc_small29.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small29.TabIndex = 161
        Me.Apc_small29.UnitLabel = "dBm"
        Me.Apc_small29.UseSign = True
        '
        'Apc_small30
        '
        Me.Apc_small30.DigitsFrac = 1
        Me.Apc_small30.DigitsInt = 3
        Me.Apc_small30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small30.Location = New System.Drawing.Point(13, 32)
        Me.Apc_small30.MaxVal = 1.0R
        Me.Apc_small30.MinStep = 0.0R
        Me.Apc_small30.MinVal = 0.0R
        Me.Apc_small30.Name = "Apc_small30"
        Me.Apc_small30.ShowUnit = True
        Me.Apc_small30.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small30.TabIndex = 160
        Me.Apc_small30.UnitLabel = "dBm"
        Me.Apc_small30.UseSign = True
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.TextBox21)
        Me.GroupBox43.Controls.Add(Me.Label54)
        Me.GroupBox43.Location = New System.Drawing.Point(767, 28)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox43.TabIndex = 159
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "Delay after trigger :"
        Me.GroupBox43.Visible = False
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(17, 35)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(53, 24)
        Me.TextBox21.TabIndex = 156
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(76, 40)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(28, 17)
        Me.Label54.TabIndex = 158
        Me.Label54.Text = "ms"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(400, 16)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(62, 13)
        Me.Label55.TabIndex = 132
        Me.Label55.Text = "Stop Power"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(16, 16)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(62, 13)
        Me.Label56.TabIndex = 134
        Me.Label56.Text = "Start Power"
        '
        'PowerSweepCh7
        '
        Me.PowerSweepCh7.Controls.Add(Me.Apc_small27)
        Me.PowerSweepCh7.Controls.Add(Me.Apc_small28)
        Me.PowerSweepCh7.Controls.Add(Me.GroupBox41)
        Me.PowerSweepCh7.Controls.Add(Me.Label52)
        Me.PowerSweepCh7.Controls.Add(Me.Label53)
        Me.PowerSweepCh7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerSweepCh7.Location = New System.Drawing.Point(16, 765)
        Me.PowerSweepCh7.Name = "PowerSweepCh7"
        Me.PowerSweepCh7.Size = New System.Drawing.Size(963, 120)
        Me.PowerSweepCh7.TabIndex = 163
        Me.PowerSweepCh7.TabStop = False
        Me.PowerSweepCh7.Text = "Channel 7"
        Me.PowerSweepCh7.Visible = False
        '
        'Apc_small27
        '
        Me.Apc_small27.DigitsFrac = 1
        Me.Apc_small27.DigitsInt = 3
        Me.Apc_small27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small27.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small27.MaxVal = 1.0R
        Me.Apc_small27.MinStep = 0.0R
        Me.Apc_small27.MinVal = 0.0R
        Me.Apc_small27.Name = "Apc_small27"
        Me.Apc_small27.ShowUnit = True
        Me.Apc_small27.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small27.TabIndex = 161
        Me.Apc_small27.UnitLabel = "dBm"
        Me.Apc_small27.UseSign = True
        '
        'Apc_small28
        '
        Me.Apc_small28.DigitsFrac = 1
        Me.Apc_small28.DigitsInt = 3
        Me.Apc_small28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small28.Location = New System.Drawing.Point(13, 32)
        Me.Apc_small28.MaxVal = 1.0R
        Me.Apc_small28.MinStep = 0.0R
        Me.Apc_small28.MinVal = 0.0R
        Me.Apc_small28.Name = "Apc_small28"
        Me.Apc_small28.ShowUnit = True
        Me.Apc_small28.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small28.TabIndex = 160
        Me.Apc_small28.UnitLabel = "dBm"
        Me.Apc_small28.UseSign = True
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.TextBox20)
        Me.GroupBox41.Controls.Add(Me.Label51)
        Me.GroupBox41.Location = New System.Drawing.Point(767, 28)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox41.TabIndex = 159
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Delay after trigger :"
        Me.GroupBox41.Visible = False
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(17, 35)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(53, 24)
        Me.TextBox20.TabIndex = 156
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(76, 40)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(28, 17)
        Me.Label51.TabIndex = 158
        Me.Label51.Text = "ms"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(400, 16)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 13)
        Me.Label52.TabIndex = 132
        Me.Label52.Text = "Stop Power"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(16, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(62, 13)
        Me.Label53.TabIndex = 134
        Me.Label53.Text = "Start Power"
        '
        'PowerSweepCh6
        '
        Me.PowerSweepCh6.Controls.Add(Me.Apc_small25)
        Me.PowerSweepCh6.Controls.Add(Me.Apc_small26)
        Me.PowerSweepCh6.Controls.Add(Me.GroupBox39)
        Me.PowerSweepCh6.Controls.Add(Me.Label49)
        Me.PowerSweepCh6.Controls.Add(Me.Label50)
        Me.PowerSweepCh6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerSweepCh6.Location = New System.Drawing.Point(16, 639)
        Me.PowerSweepCh6.Name = "PowerSweepCh6"
        Me.PowerSweepCh6.Size = New System.Drawing.Size(963, 120)
        Me.PowerSweepCh6.TabIndex = 163
        Me.PowerSweepCh6.TabStop = False
        Me.PowerSweepCh6.Text = "Channel 6"
        Me.PowerSweepCh6.Visible = False
        '
        'Apc_small25
        '
        Me.Apc_small25.DigitsFrac = 1
        Me.Apc_small25.DigitsInt = 3
        Me.Apc_small25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small25.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small25.MaxVal = 1.0R
        Me.Apc_small25.MinStep = 0.0R
        Me.Apc_small25.MinVal = 0.0R
        Me.Apc_small25.Name = "Apc_small25"
        Me.Apc_small25.ShowUnit = True
        Me.Apc_small25.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small25.TabIndex = 161
        Me.Apc_small25.UnitLabel = "dBm"
        Me.Apc_small25.UseSign = True
        '
        'Apc_small26
        '
        Me.Apc_small26.DigitsFrac = 1
        Me.Apc_small26.DigitsInt = 3
        Me.Apc_small26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small26.Location = New System.Drawing.Point(13, 32)
        Me.Apc_small26.MaxVal = 1.0R
        Me.Apc_small26.MinStep = 0.0R
        Me.Apc_small26.MinVal = 0.0R
        Me.Apc_small26.Name = "Apc_small26"
        Me.Apc_small26.ShowUnit = True
        Me.Apc_small26.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small26.TabIndex = 160
        Me.Apc_small26.UnitLabel = "dBm"
        Me.Apc_small26.UseSign = True
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.TextBox19)
        Me.GroupBox39.Controls.Add(Me.Label48)
        Me.GroupBox39.Location = New System.Drawing.Point(767, 28)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox39.TabIndex = 159
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Delay after trigger :"
        Me.GroupBox39.Visible = False
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(17, 35)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(53, 24)
        Me.TextBox19.TabIndex = 156
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(76, 40)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(28, 17)
        Me.Label48.TabIndex = 158
        Me.Label48.Text = "ms"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(400, 16)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(62, 13)
        Me.Label49.TabIndex = 132
        Me.Label49.Text = "Stop Power"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(16, 16)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(62, 13)
        Me.Label50.TabIndex = 134
        Me.Label50.Text = "Start Power"
        '
        'PowerSweepCh5
        '
        Me.PowerSweepCh5.Controls.Add(Me.Apc_small23)
        Me.PowerSweepCh5.Controls.Add(Me.Apc_small24)
        Me.PowerSweepCh5.Controls.Add(Me.GroupBox37)
        Me.PowerSweepCh5.Controls.Add(Me.Label46)
        Me.PowerSweepCh5.Controls.Add(Me.Label47)
        Me.PowerSweepCh5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerSweepCh5.Location = New System.Drawing.Point(16, 510)
        Me.PowerSweepCh5.Name = "PowerSweepCh5"
        Me.PowerSweepCh5.Size = New System.Drawing.Size(963, 120)
        Me.PowerSweepCh5.TabIndex = 163
        Me.PowerSweepCh5.TabStop = False
        Me.PowerSweepCh5.Text = "Channel 5"
        Me.PowerSweepCh5.Visible = False
        '
        'Apc_small23
        '
        Me.Apc_small23.DigitsFrac = 1
        Me.Apc_small23.DigitsInt = 3
        Me.Apc_small23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small23.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small23.MaxVal = 1.0R
        Me.Apc_small23.MinStep = 0.0R
        Me.Apc_small23.MinVal = 0.0R
        Me.Apc_small23.Name = "Apc_small23"
        Me.Apc_small23.ShowUnit = True
        Me.Apc_small23.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small23.TabIndex = 161
        Me.Apc_small23.UnitLabel = "dBm"
        Me.Apc_small23.UseSign = True
        '
        'Apc_small24
        '
        Me.Apc_small24.DigitsFrac = 1
        Me.Apc_small24.DigitsInt = 3
        Me.Apc_small24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small24.Location = New System.Drawing.Point(13, 32)
        Me.Apc_small24.MaxVal = 1.0R
        Me.Apc_small24.MinStep = 0.0R
        Me.Apc_small24.MinVal = 0.0R
        Me.Apc_small24.Name = "Apc_small24"
        Me.Apc_small24.ShowUnit = True
        Me.Apc_small24.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small24.TabIndex = 160
        Me.Apc_small24.UnitLabel = "dBm"
        Me.Apc_small24.UseSign = True
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.TextBox18)
        Me.GroupBox37.Controls.Add(Me.Label45)
        Me.GroupBox37.Location = New System.Drawing.Point(767, 28)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox37.TabIndex = 159
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Delay after trigger :"
        Me.GroupBox37.Visible = False
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(17, 35)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(53, 24)
        Me.TextBox18.TabIndex = 156
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(76, 40)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(28, 17)
        Me.Label45.TabIndex = 158
        Me.Label45.Text = "ms"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(400, 16)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(62, 13)
        Me.Label46.TabIndex = 132
        Me.Label46.Text = "Stop Power"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(16, 16)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(62, 13)
        Me.Label47.TabIndex = 134
        Me.Label47.Text = "Start Power"
        '
        'PowerSweepCh4
        '
        Me.PowerSweepCh4.Controls.Add(Me.Apc_small21)
        Me.PowerSweepCh4.Controls.Add(Me.Apc_small22)
        Me.PowerSweepCh4.Controls.Add(Me.GroupBox35)
        Me.PowerSweepCh4.Controls.Add(Me.Label43)
        Me.PowerSweepCh4.Controls.Add(Me.Label44)
        Me.PowerSweepCh4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerSweepCh4.Location = New System.Drawing.Point(16, 384)
        Me.PowerSweepCh4.Name = "PowerSweepCh4"
        Me.PowerSweepCh4.Size = New System.Drawing.Size(963, 120)
        Me.PowerSweepCh4.TabIndex = 164
        Me.PowerSweepCh4.TabStop = False
        Me.PowerSweepCh4.Text = "Channel 4"
        Me.PowerSweepCh4.Visible = False
        '
        'Apc_small21
        '
        Me.Apc_small21.DigitsFrac = 1
        Me.Apc_small21.DigitsInt = 3
        Me.Apc_small21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small21.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small21.MaxVal = 1.0R
        Me.Apc_small21.MinStep = 0.0R
        Me.Apc_small21.MinVal = 0.0R
        Me.Apc_small21.Name = "Apc_small21"
        Me.Apc_small21.ShowUnit = True
        Me.Apc_small21.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small21.TabIndex = 161
        Me.Apc_small21.UnitLabel = "dBm"
        Me.Apc_small21.UseSign = True
        '
        'Apc_small22
        '
        Me.Apc_small22.DigitsFrac = 1
        Me.Apc_small22.DigitsInt = 3
        Me.Apc_small22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small22.Location = New System.Drawing.Point(13, 32)
        Me.Apc_small22.MaxVal = 1.0R
        Me.Apc_small22.MinStep = 0.0R
        Me.Apc_small22.MinVal = 0.0R
        Me.Apc_small22.Name = "Apc_small22"
        Me.Apc_small22.ShowUnit = True
        Me.Apc_small22.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small22.TabIndex = 160
        Me.Apc_small22.UnitLabel = "dBm"
        Me.Apc_small22.UseSign = True
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.TextBox17)
        Me.GroupBox35.Controls.Add(Me.Label42)
        Me.GroupBox35.Location = New System.Drawing.Point(767, 28)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox35.TabIndex = 159
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Delay after trigger"
        Me.GroupBox35.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(17, 35)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(53, 24)
        Me.TextBox17.TabIndex = 156
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(76, 40)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(28, 17)
        Me.Label42.TabIndex = 158
        Me.Label42.Text = "ms"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(400, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(62, 13)
        Me.Label43.TabIndex = 132
        Me.Label43.Text = "Stop Power"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(16, 16)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(62, 13)
        Me.Label44.TabIndex = 134
        Me.Label44.Text = "Start Power"
        '
        'PowerSweepCh3
        '
        Me.PowerSweepCh3.Controls.Add(Me.Apc_small19)
        Me.PowerSweepCh3.Controls.Add(Me.Apc_small20)
        Me.PowerSweepCh3.Controls.Add(Me.GroupBox33)
        Me.PowerSweepCh3.Controls.Add(Me.Label40)
        Me.PowerSweepCh3.Controls.Add(Me.Label41)
        Me.PowerSweepCh3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerSweepCh3.Location = New System.Drawing.Point(16, 258)
        Me.PowerSweepCh3.Name = "PowerSweepCh3"
        Me.PowerSweepCh3.Size = New System.Drawing.Size(963, 120)
        Me.PowerSweepCh3.TabIndex = 163
        Me.PowerSweepCh3.TabStop = False
        Me.PowerSweepCh3.Text = "Channel 3"
        Me.PowerSweepCh3.Visible = False
        '
        'Apc_small19
        '
        Me.Apc_small19.DigitsFrac = 1
        Me.Apc_small19.DigitsInt = 3
        Me.Apc_small19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small19.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small19.MaxVal = 1.0R
        Me.Apc_small19.MinStep = 0.0R
        Me.Apc_small19.MinVal = 0.0R
        Me.Apc_small19.Name = "Apc_small19"
        Me.Apc_small19.ShowUnit = True
        Me.Apc_small19.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small19.TabIndex = 161
        Me.Apc_small19.UnitLabel = "dBm"
        Me.Apc_small19.UseSign = True
        '
        'Apc_small20
        '
        Me.Apc_small20.DigitsFrac = 1
        Me.Apc_small20.DigitsInt = 3
        Me.Apc_small20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small20.Location = New System.Drawing.Point(13, 32)
        Me.Apc_small20.MaxVal = 1.0R
        Me.Apc_small20.MinStep = 0.0R
        Me.Apc_small20.MinVal = 0.0R
        Me.Apc_small20.Name = "Apc_small20"
        Me.Apc_small20.ShowUnit = True
        Me.Apc_small20.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small20.TabIndex = 160
        Me.Apc_small20.UnitLabel = "dBm"
        Me.Apc_small20.UseSign = True
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.TextBox16)
        Me.GroupBox33.Controls.Add(Me.Label39)
        Me.GroupBox33.Location = New System.Drawing.Point(767, 28)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox33.TabIndex = 159
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Delay after trigger"
        Me.GroupBox33.Visible = False
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(17, 35)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(53, 24)
        Me.TextBox16.TabIndex = 156
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(76, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(28, 17)
        Me.Label39.TabIndex = 158
        Me.Label39.Text = "ms"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(400, 16)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(62, 13)
        Me.Label40.TabIndex = 132
        Me.Label40.Text = "Stop Power"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(16, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(62, 13)
        Me.Label41.TabIndex = 134
        Me.Label41.Text = "Start Power"
        '
        'PowerSweepCh2
        '
        Me.PowerSweepCh2.Controls.Add(Me.Apc_small17)
        Me.PowerSweepCh2.Controls.Add(Me.Apc_small18)
        Me.PowerSweepCh2.Controls.Add(Me.GroupBox31)
        Me.PowerSweepCh2.Controls.Add(Me.Label37)
        Me.PowerSweepCh2.Controls.Add(Me.Label38)
        Me.PowerSweepCh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerSweepCh2.Location = New System.Drawing.Point(16, 132)
        Me.PowerSweepCh2.Name = "PowerSweepCh2"
        Me.PowerSweepCh2.Size = New System.Drawing.Size(963, 120)
        Me.PowerSweepCh2.TabIndex = 162
        Me.PowerSweepCh2.TabStop = False
        Me.PowerSweepCh2.Text = "Channel 2"
        '
        'Apc_small17
        '
        Me.Apc_small17.DigitsFrac = 1
        Me.Apc_small17.DigitsInt = 3
        Me.Apc_small17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small17.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small17.MaxVal = 1.0R
        Me.Apc_small17.MinStep = 0.0R
        Me.Apc_small17.MinVal = 0.0R
        Me.Apc_small17.Name = "Apc_small17"
        Me.Apc_small17.ShowUnit = True
        Me.Apc_small17.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small17.TabIndex = 161
        Me.Apc_small17.UnitLabel = "dBm"
        Me.Apc_small17.UseSign = True
        '
        'Apc_small18
        '
        Me.Apc_small18.DigitsFrac = 1
        Me.Apc_small18.DigitsInt = 3
        Me.Apc_small18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small18.Location = New System.Drawing.Point(13, 32)
        Me.Apc_small18.MaxVal = 1.0R
        Me.Apc_small18.MinStep = 0.0R
        Me.Apc_small18.MinVal = 0.0R
        Me.Apc_small18.Name = "Apc_small18"
        Me.Apc_small18.ShowUnit = True
        Me.Apc_small18.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small18.TabIndex = 160
        Me.Apc_small18.UnitLabel = "dBm"
        Me.Apc_small18.UseSign = True
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.TextBox15)
        Me.GroupBox31.Controls.Add(Me.Label36)
        Me.GroupBox31.Location = New System.Drawing.Point(767, 28)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox31.TabIndex = 159
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Delay after trigger"
        Me.GroupBox31.Visible = False
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(17, 35)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(53, 24)
        Me.TextBox15.TabIndex = 156
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(76, 40)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(28, 17)
        Me.Label36.TabIndex = 158
        Me.Label36.Text = "ms"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(400, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(62, 13)
        Me.Label37.TabIndex = 132
        Me.Label37.Text = "Stop Power"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(16, 16)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(62, 13)
        Me.Label38.TabIndex = 134
        Me.Label38.Text = "Start Power"
        '
        'PowerSweepCh1
        '
        Me.PowerSweepCh1.Controls.Add(Me.Apc_small16)
        Me.PowerSweepCh1.Controls.Add(Me.apPowStar)
        Me.PowerSweepCh1.Controls.Add(Me.GroupBox29)
        Me.PowerSweepCh1.Controls.Add(Me.Label34)
        Me.PowerSweepCh1.Controls.Add(Me.Label35)
        Me.PowerSweepCh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerSweepCh1.Location = New System.Drawing.Point(16, 6)
        Me.PowerSweepCh1.Name = "PowerSweepCh1"
        Me.PowerSweepCh1.Size = New System.Drawing.Size(963, 120)
        Me.PowerSweepCh1.TabIndex = 132
        Me.PowerSweepCh1.TabStop = False
        Me.PowerSweepCh1.Text = "Channel 1"
        '
        'Apc_small16
        '
        Me.Apc_small16.DigitsFrac = 1
        Me.Apc_small16.DigitsInt = 3
        Me.Apc_small16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apc_small16.Location = New System.Drawing.Point(403, 32)
        Me.Apc_small16.MaxVal = 1.0R
        Me.Apc_small16.MinStep = 0.0R
        Me.Apc_small16.MinVal = 0.0R
        Me.Apc_small16.Name = "Apc_small16"
        Me.Apc_small16.ShowUnit = True
        Me.Apc_small16.Size = New System.Drawing.Size(184, 82)
        Me.Apc_small16.TabIndex = 161
        Me.Apc_small16.UnitLabel = "dBm"
        Me.Apc_small16.UseSign = True
        '
        'apPowStar
        '
        Me.apPowStar.DigitsFrac = 1
        Me.apPowStar.DigitsInt = 3
        Me.apPowStar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apPowStar.Location = New System.Drawing.Point(13, 32)
        Me.apPowStar.MaxVal = 1.0R
        Me.apPowStar.MinStep = 0.0R
        Me.apPowStar.MinVal = 0.0R
        Me.apPowStar.Name = "apPowStar"
        Me.apPowStar.ShowUnit = True
        Me.apPowStar.Size = New System.Drawing.Size(184, 82)
        Me.apPowStar.TabIndex = 160
        Me.apPowStar.UnitLabel = "dBm"
        Me.apPowStar.UseSign = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.TextBox14)
        Me.GroupBox29.Controls.Add(Me.Label33)
        Me.GroupBox29.Location = New System.Drawing.Point(767, 28)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(173, 74)
        Me.GroupBox29.TabIndex = 159
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Delay after trigger"
        Me.GroupBox29.Visible = False
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(17, 35)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(53, 24)
        Me.TextBox14.TabIndex = 156
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(76, 40)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(28, 17)
        Me.Label33.TabIndex = 158
        Me.Label33.Text = "ms"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(400, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(62, 13)
        Me.Label34.TabIndex = 132
        Me.Label34.Text = "Stop Power"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(16, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(62, 13)
        Me.Label35.TabIndex = 134
        Me.Label35.Text = "Start Power"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ListSweepCh2)
        Me.TabPage3.Controls.Add(Me.ListSweepCh8)
        Me.TabPage3.Controls.Add(Me.ListSweepCh7)
        Me.TabPage3.Controls.Add(Me.ListSweepCh6)
        Me.TabPage3.Controls.Add(Me.ListSweepCh5)
        Me.TabPage3.Controls.Add(Me.ListSweepCh4)
        Me.TabPage3.Controls.Add(Me.ListSweepCh3)
        Me.TabPage3.Controls.Add(Me.ListSweepCh1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1035, 514)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "List Sweep"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ListSweepCh2
        '
        Me.ListSweepCh2.Controls.Add(Me.GroupBox71)
        Me.ListSweepCh2.Controls.Add(Me.GroupBox50)
        Me.ListSweepCh2.Controls.Add(Me.GroupBox51)
        Me.ListSweepCh2.Controls.Add(Me.Button1)
        Me.ListSweepCh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSweepCh2.Location = New System.Drawing.Point(529, 6)
        Me.ListSweepCh2.Name = "ListSweepCh2"
        Me.ListSweepCh2.Size = New System.Drawing.Size(476, 120)
        Me.ListSweepCh2.TabIndex = 134
        Me.ListSweepCh2.TabStop = False
        Me.ListSweepCh2.Text = "Channel 2"
        '
        'GroupBox71
        '
        Me.GroupBox71.Controls.Add(Me.TextBox23)
        Me.GroupBox71.Controls.Add(Me.Label58)
        Me.GroupBox71.Location = New System.Drawing.Point(328, 37)
        Me.GroupBox71.Name = "GroupBox71"
        Me.GroupBox71.Size = New System.Drawing.Size(142, 74)
        Me.GroupBox71.TabIndex = 161
        Me.GroupBox71.TabStop = False
        Me.GroupBox71.Text = "Trigger Delay"
        Me.GroupBox71.Visible = False
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(17, 35)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(53, 24)
        Me.TextBox23.TabIndex = 156
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(76, 40)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(28, 17)
        Me.Label58.TabIndex = 158
        Me.Label58.Text = "ms"
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.CheckBox11)
        Me.GroupBox50.Controls.Add(Me.CheckBox12)
        Me.GroupBox50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox50.Location = New System.Drawing.Point(117, 12)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(103, 99)
        Me.GroupBox50.TabIndex = 115
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "Swept Parameter"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Checked = True
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.Location = New System.Drawing.Point(6, 50)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox11.TabIndex = 1
        Me.CheckBox11.Text = "Power"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Location = New System.Drawing.Point(6, 27)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox12.TabIndex = 0
        Me.CheckBox12.Text = "Frequency"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.RadioButton4)
        Me.GroupBox51.Controls.Add(Me.RadioButton5)
        Me.GroupBox51.Controls.Add(Me.RadioButton6)
        Me.GroupBox51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox51.Location = New System.Drawing.Point(234, 12)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(88, 99)
        Me.GroupBox51.TabIndex = 114
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "Indexing"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(6, 71)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton4.TabIndex = 87
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Random"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Location = New System.Drawing.Point(6, 25)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton5.TabIndex = 9
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Up"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(6, 48)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton6.TabIndex = 12
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Down"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1.Location = New System.Drawing.Point(13, 53)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 29)
        Me.Button1.TabIndex = 113
        Me.Button1.Text = "List Memory"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListSweepCh8
        '
        Me.ListSweepCh8.Controls.Add(Me.GroupBox77)
        Me.ListSweepCh8.Controls.Add(Me.GroupBox68)
        Me.ListSweepCh8.Controls.Add(Me.GroupBox69)
        Me.ListSweepCh8.Controls.Add(Me.Button13)
        Me.ListSweepCh8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSweepCh8.Location = New System.Drawing.Point(529, 388)
        Me.ListSweepCh8.Name = "ListSweepCh8"
        Me.ListSweepCh8.Size = New System.Drawing.Size(476, 120)
        Me.ListSweepCh8.TabIndex = 134
        Me.ListSweepCh8.TabStop = False
        Me.ListSweepCh8.Text = "Channel 8"
        Me.ListSweepCh8.Visible = False
        '
        'GroupBox77
        '
        Me.GroupBox77.Controls.Add(Me.TextBox29)
        Me.GroupBox77.Controls.Add(Me.Label64)
        Me.GroupBox77.Location = New System.Drawing.Point(328, 33)
        Me.GroupBox77.Name = "GroupBox77"
        Me.GroupBox77.Size = New System.Drawing.Size(142, 74)
        Me.GroupBox77.TabIndex = 161
        Me.GroupBox77.TabStop = False
        Me.GroupBox77.Text = "Trigger Delay"
        Me.GroupBox77.Visible = False
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(17, 35)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(53, 24)
        Me.TextBox29.TabIndex = 156
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(76, 40)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(28, 17)
        Me.Label64.TabIndex = 158
        Me.Label64.Text = "ms"
        '
        'GroupBox68
        '
        Me.GroupBox68.Controls.Add(Me.CheckBox23)
        Me.GroupBox68.Controls.Add(Me.CheckBox24)
        Me.GroupBox68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox68.Location = New System.Drawing.Point(117, 9)
        Me.GroupBox68.Name = "GroupBox68"
        Me.GroupBox68.Size = New System.Drawing.Size(103, 102)
        Me.GroupBox68.TabIndex = 115
        Me.GroupBox68.TabStop = False
        Me.GroupBox68.Text = "Swept Parameter"
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Checked = True
        Me.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox23.Location = New System.Drawing.Point(6, 50)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox23.TabIndex = 1
        Me.CheckBox23.Text = "Power"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Checked = True
        Me.CheckBox24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox24.Location = New System.Drawing.Point(6, 27)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox24.TabIndex = 0
        Me.CheckBox24.Text = "Frequency"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'GroupBox69
        '
        Me.GroupBox69.Controls.Add(Me.RadioButton22)
        Me.GroupBox69.Controls.Add(Me.RadioButton23)
        Me.GroupBox69.Controls.Add(Me.RadioButton24)
        Me.GroupBox69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox69.Location = New System.Drawing.Point(234, 9)
        Me.GroupBox69.Name = "GroupBox69"
        Me.GroupBox69.Size = New System.Drawing.Size(88, 102)
        Me.GroupBox69.TabIndex = 114
        Me.GroupBox69.TabStop = False
        Me.GroupBox69.Text = "Indexing"
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(6, 73)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton22.TabIndex = 87
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "Random"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Checked = True
        Me.RadioButton23.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton23.TabIndex = 9
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Text = "Up"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(6, 50)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton24.TabIndex = 12
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Text = "Down"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button13.Location = New System.Drawing.Point(6, 53)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(98, 29)
        Me.Button13.TabIndex = 113
        Me.Button13.Text = "List Memory"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'ListSweepCh7
        '
        Me.ListSweepCh7.Controls.Add(Me.GroupBox76)
        Me.ListSweepCh7.Controls.Add(Me.GroupBox65)
        Me.ListSweepCh7.Controls.Add(Me.GroupBox66)
        Me.ListSweepCh7.Controls.Add(Me.Button11)
        Me.ListSweepCh7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSweepCh7.Location = New System.Drawing.Point(16, 384)
        Me.ListSweepCh7.Name = "ListSweepCh7"
        Me.ListSweepCh7.Size = New System.Drawing.Size(476, 120)
        Me.ListSweepCh7.TabIndex = 134
        Me.ListSweepCh7.TabStop = False
        Me.ListSweepCh7.Text = "Channel 7"
        Me.ListSweepCh7.Visible = False
        '
        'GroupBox76
        '
        Me.GroupBox76.Controls.Add(Me.TextBox28)
        Me.GroupBox76.Controls.Add(Me.Label63)
        Me.GroupBox76.Location = New System.Drawing.Point(326, 29)
        Me.GroupBox76.Name = "GroupBox76"
        Me.GroupBox76.Size = New System.Drawing.Size(142, 74)
        Me.GroupBox76.TabIndex = 161
        Me.GroupBox76.TabStop = False
        Me.GroupBox76.Text = "Trigger Delay"
        Me.GroupBox76.Visible = False
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(17, 35)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(53, 24)
        Me.TextBox28.TabIndex = 156
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(76, 40)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(28, 17)
        Me.Label63.TabIndex = 158
        Me.Label63.Text = "ms"
        '
        'GroupBox65
        '
        Me.GroupBox65.Controls.Add(Me.CheckBox21)
        Me.GroupBox65.Controls.Add(Me.CheckBox22)
        Me.GroupBox65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox65.Location = New System.Drawing.Point(117, 13)
        Me.GroupBox65.Name = "GroupBox65"
        Me.GroupBox65.Size = New System.Drawing.Size(103, 98)
        Me.GroupBox65.TabIndex = 115
        Me.GroupBox65.TabStop = False
        Me.GroupBox65.Text = "Swept Parameter"
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Checked = True
        Me.CheckBox21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox21.Location = New System.Drawing.Point(6, 50)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox21.TabIndex = 1
        Me.CheckBox21.Text = "Power"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Checked = True
        Me.CheckBox22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox22.Location = New System.Drawing.Point(6, 27)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox22.TabIndex = 0
        Me.CheckBox22.Text = "Frequency"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'GroupBox66
        '
        Me.GroupBox66.Controls.Add(Me.RadioButton19)
        Me.GroupBox66.Controls.Add(Me.RadioButton20)
        Me.GroupBox66.Controls.Add(Me.RadioButton21)
        Me.GroupBox66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox66.Location = New System.Drawing.Point(234, 13)
        Me.GroupBox66.Name = "GroupBox66"
        Me.GroupBox66.Size = New System.Drawing.Size(88, 98)
        Me.GroupBox66.TabIndex = 114
        Me.GroupBox66.TabStop = False
        Me.GroupBox66.Text = "Indexing"
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(6, 73)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton19.TabIndex = 87
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "Random"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Checked = True
        Me.RadioButton20.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton20.TabIndex = 9
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "Up"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(6, 50)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton21.TabIndex = 12
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "Down"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button11.Location = New System.Drawing.Point(13, 57)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(98, 29)
        Me.Button11.TabIndex = 113
        Me.Button11.Text = "List Memory"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'ListSweepCh6
        '
        Me.ListSweepCh6.Controls.Add(Me.GroupBox75)
        Me.ListSweepCh6.Controls.Add(Me.GroupBox62)
        Me.ListSweepCh6.Controls.Add(Me.GroupBox63)
        Me.ListSweepCh6.Controls.Add(Me.Button9)
        Me.ListSweepCh6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSweepCh6.Location = New System.Drawing.Point(529, 258)
        Me.ListSweepCh6.Name = "ListSweepCh6"
        Me.ListSweepCh6.Size = New System.Drawing.Size(476, 120)
        Me.ListSweepCh6.TabIndex = 134
        Me.ListSweepCh6.TabStop = False
        Me.ListSweepCh6.Text = "Channel 6"
        Me.ListSweepCh6.Visible = False
        '
        'GroupBox75
        '
        Me.GroupBox75.Controls.Add(Me.TextBox27)
        Me.GroupBox75.Controls.Add(Me.Label62)
        Me.GroupBox75.Location = New System.Drawing.Point(328, 37)
        Me.GroupBox75.Name = "GroupBox75"
        Me.GroupBox75.Size = New System.Drawing.Size(142, 74)
        Me.GroupBox75.TabIndex = 161
        Me.GroupBox75.TabStop = False
        Me.GroupBox75.Text = "Trigger Delay"
        Me.GroupBox75.Visible = False
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(17, 35)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(53, 24)
        Me.TextBox27.TabIndex = 156
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(76, 40)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(28, 17)
        Me.Label62.TabIndex = 158
        Me.Label62.Text = "ms"
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.CheckBox19)
        Me.GroupBox62.Controls.Add(Me.CheckBox20)
        Me.GroupBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox62.Location = New System.Drawing.Point(117, 14)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(103, 97)
        Me.GroupBox62.TabIndex = 115
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "Swept Parameter"
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Checked = True
        Me.CheckBox19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox19.Location = New System.Drawing.Point(6, 50)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox19.TabIndex = 1
        Me.CheckBox19.Text = "Power"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Checked = True
        Me.CheckBox20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox20.Location = New System.Drawing.Point(6, 27)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox20.TabIndex = 0
        Me.CheckBox20.Text = "Frequency"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'GroupBox63
        '
        Me.GroupBox63.Controls.Add(Me.RadioButton16)
        Me.GroupBox63.Controls.Add(Me.RadioButton17)
        Me.GroupBox63.Controls.Add(Me.RadioButton18)
        Me.GroupBox63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox63.Location = New System.Drawing.Point(234, 14)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Size = New System.Drawing.Size(88, 97)
        Me.GroupBox63.TabIndex = 114
        Me.GroupBox63.TabStop = False
        Me.GroupBox63.Text = "Indexing"
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(6, 73)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton16.TabIndex = 87
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "Random"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Checked = True
        Me.RadioButton17.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton17.TabIndex = 9
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "Up"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(6, 50)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton18.TabIndex = 12
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "Down"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button9.Location = New System.Drawing.Point(13, 53)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(98, 29)
        Me.Button9.TabIndex = 113
        Me.Button9.Text = "List Memory"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'ListSweepCh5
        '
        Me.ListSweepCh5.Controls.Add(Me.GroupBox74)
        Me.ListSweepCh5.Controls.Add(Me.GroupBox59)
        Me.ListSweepCh5.Controls.Add(Me.GroupBox60)
        Me.ListSweepCh5.Controls.Add(Me.Button7)
        Me.ListSweepCh5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSweepCh5.Location = New System.Drawing.Point(16, 258)
        Me.ListSweepCh5.Name = "ListSweepCh5"
        Me.ListSweepCh5.Size = New System.Drawing.Size(476, 120)
        Me.ListSweepCh5.TabIndex = 136
        Me.ListSweepCh5.TabStop = False
        Me.ListSweepCh5.Text = "Channel 5"
        Me.ListSweepCh5.Visible = False
        '
        'GroupBox74
        '
        Me.GroupBox74.Controls.Add(Me.TextBox26)
        Me.GroupBox74.Controls.Add(Me.Label61)
        Me.GroupBox74.Location = New System.Drawing.Point(326, 31)
        Me.GroupBox74.Name = "GroupBox74"
        Me.GroupBox74.Size = New System.Drawing.Size(142, 74)
        Me.GroupBox74.TabIndex = 161
        Me.GroupBox74.TabStop = False
        Me.GroupBox74.Text = "Trigger Delay"
        Me.GroupBox74.Visible = False
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(17, 35)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(53, 24)
        Me.TextBox26.TabIndex = 156
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(76, 40)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(28, 17)
        Me.Label61.TabIndex = 158
        Me.Label61.Text = "ms"
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.CheckBox17)
        Me.GroupBox59.Controls.Add(Me.CheckBox18)
        Me.GroupBox59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox59.Location = New System.Drawing.Point(117, 0)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(103, 111)
        Me.GroupBox59.TabIndex = 115
        Me.GroupBox59.TabStop = False
        Me.GroupBox59.Text = "Swept Parameter"
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Checked = True
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.Location = New System.Drawing.Point(6, 51)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox17.TabIndex = 1
        Me.CheckBox17.Text = "Power"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Checked = True
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.Location = New System.Drawing.Point(6, 28)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox18.TabIndex = 0
        Me.CheckBox18.Text = "Frequency"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.RadioButton13)
        Me.GroupBox60.Controls.Add(Me.RadioButton14)
        Me.GroupBox60.Controls.Add(Me.RadioButton15)
        Me.GroupBox60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox60.Location = New System.Drawing.Point(234, 14)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(88, 97)
        Me.GroupBox60.TabIndex = 114
        Me.GroupBox60.TabStop = False
        Me.GroupBox60.Text = "Indexing"
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(6, 73)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton13.TabIndex = 87
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "Random"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Checked = True
        Me.RadioButton14.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton14.TabIndex = 9
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "Up"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(6, 50)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton15.TabIndex = 12
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "Down"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button7.Location = New System.Drawing.Point(13, 53)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(98, 29)
        Me.Button7.TabIndex = 113
        Me.Button7.Text = "List Memory"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ListSweepCh4
        '
        Me.ListSweepCh4.Controls.Add(Me.GroupBox73)
        Me.ListSweepCh4.Controls.Add(Me.GroupBox56)
        Me.ListSweepCh4.Controls.Add(Me.GroupBox57)
        Me.ListSweepCh4.Controls.Add(Me.Button5)
        Me.ListSweepCh4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSweepCh4.Location = New System.Drawing.Point(529, 132)
        Me.ListSweepCh4.Name = "ListSweepCh4"
        Me.ListSweepCh4.Size = New System.Drawing.Size(476, 120)
        Me.ListSweepCh4.TabIndex = 134
        Me.ListSweepCh4.TabStop = False
        Me.ListSweepCh4.Text = "Channel 4"
        Me.ListSweepCh4.Visible = False
        '
        'GroupBox73
        '
        Me.GroupBox73.Controls.Add(Me.TextBox25)
        Me.GroupBox73.Controls.Add(Me.Label60)
        Me.GroupBox73.Location = New System.Drawing.Point(328, 29)
        Me.GroupBox73.Name = "GroupBox73"
        Me.GroupBox73.Size = New System.Drawing.Size(142, 74)
        Me.GroupBox73.TabIndex = 161
        Me.GroupBox73.TabStop = False
        Me.GroupBox73.Text = "Trigger Delay"
        Me.GroupBox73.Visible = False
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(17, 35)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(53, 24)
        Me.TextBox25.TabIndex = 156
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(76, 40)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(28, 17)
        Me.Label60.TabIndex = 158
        Me.Label60.Text = "ms"
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.CheckBox15)
        Me.GroupBox56.Controls.Add(Me.CheckBox16)
        Me.GroupBox56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox56.Location = New System.Drawing.Point(117, 13)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(103, 98)
        Me.GroupBox56.TabIndex = 115
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "Swept Parameter"
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Checked = True
        Me.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox15.Location = New System.Drawing.Point(6, 50)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox15.TabIndex = 1
        Me.CheckBox15.Text = "Power"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Checked = True
        Me.CheckBox16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox16.Location = New System.Drawing.Point(6, 27)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox16.TabIndex = 0
        Me.CheckBox16.Text = "Frequency"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.RadioButton10)
        Me.GroupBox57.Controls.Add(Me.RadioButton11)
        Me.GroupBox57.Controls.Add(Me.RadioButton12)
        Me.GroupBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox57.Location = New System.Drawing.Point(234, 13)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(88, 98)
        Me.GroupBox57.TabIndex = 114
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "Indexing"
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(6, 73)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton10.TabIndex = 87
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "Random"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Checked = True
        Me.RadioButton11.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton11.TabIndex = 9
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "Up"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(6, 50)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton12.TabIndex = 12
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Down"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button5.Location = New System.Drawing.Point(13, 53)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(98, 29)
        Me.Button5.TabIndex = 113
        Me.Button5.Text = "List Memory"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ListSweepCh3
        '
        Me.ListSweepCh3.Controls.Add(Me.GroupBox72)
        Me.ListSweepCh3.Controls.Add(Me.GroupBox53)
        Me.ListSweepCh3.Controls.Add(Me.GroupBox54)
        Me.ListSweepCh3.Controls.Add(Me.Button3)
        Me.ListSweepCh3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSweepCh3.Location = New System.Drawing.Point(16, 132)
        Me.ListSweepCh3.Name = "ListSweepCh3"
        Me.ListSweepCh3.Size = New System.Drawing.Size(476, 120)
        Me.ListSweepCh3.TabIndex = 135
        Me.ListSweepCh3.TabStop = False
        Me.ListSweepCh3.Text = "Channel 3"
        Me.ListSweepCh3.Visible = False
        '
        'GroupBox72
        '
        Me.GroupBox72.Controls.Add(Me.TextBox24)
        Me.GroupBox72.Controls.Add(Me.Label59)
        Me.GroupBox72.Location = New System.Drawing.Point(326, 31)
        Me.GroupBox72.Name = "GroupBox72"
        Me.GroupBox72.Size = New System.Drawing.Size(142, 74)
        Me.GroupBox72.TabIndex = 161
        Me.GroupBox72.TabStop = False
        Me.GroupBox72.Text = "Trigger Delay"
        Me.GroupBox72.Visible = False
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(17, 35)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(53, 24)
        Me.TextBox24.TabIndex = 156
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(76, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(28, 17)
        Me.Label59.TabIndex = 158
        Me.Label59.Text = "ms"
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.CheckBox13)
        Me.GroupBox53.Controls.Add(Me.CheckBox14)
        Me.GroupBox53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox53.Location = New System.Drawing.Point(117, 13)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(103, 98)
        Me.GroupBox53.TabIndex = 115
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "Swept Parameter"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.Location = New System.Drawing.Point(6, 50)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox13.TabIndex = 1
        Me.CheckBox13.Text = "Power"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Checked = True
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox14.Location = New System.Drawing.Point(6, 27)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox14.TabIndex = 0
        Me.CheckBox14.Text = "Frequency"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.RadioButton7)
        Me.GroupBox54.Controls.Add(Me.RadioButton8)
        Me.GroupBox54.Controls.Add(Me.RadioButton9)
        Me.GroupBox54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox54.Location = New System.Drawing.Point(234, 13)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(88, 98)
        Me.GroupBox54.TabIndex = 114
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "Indexing"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(6, 73)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton7.TabIndex = 87
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Random"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton8.TabIndex = 9
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Up"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(6, 50)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton9.TabIndex = 12
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "Down"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button3.Location = New System.Drawing.Point(13, 53)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 29)
        Me.Button3.TabIndex = 113
        Me.Button3.Text = "List Memory"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ListSweepCh1
        '
        Me.ListSweepCh1.Controls.Add(Me.GroupBox70)
        Me.ListSweepCh1.Controls.Add(Me.GroupBox47)
        Me.ListSweepCh1.Controls.Add(Me.GroupBox48)
        Me.ListSweepCh1.Controls.Add(Me.btnListEditor)
        Me.ListSweepCh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListSweepCh1.Location = New System.Drawing.Point(16, 6)
        Me.ListSweepCh1.Name = "ListSweepCh1"
        Me.ListSweepCh1.Size = New System.Drawing.Size(476, 120)
        Me.ListSweepCh1.TabIndex = 133
        Me.ListSweepCh1.TabStop = False
        Me.ListSweepCh1.Text = "Channel 1"
        '
        'GroupBox70
        '
        Me.GroupBox70.Controls.Add(Me.TextBox22)
        Me.GroupBox70.Controls.Add(Me.Label57)
        Me.GroupBox70.Location = New System.Drawing.Point(326, 31)
        Me.GroupBox70.Name = "GroupBox70"
        Me.GroupBox70.Size = New System.Drawing.Size(142, 74)
        Me.GroupBox70.TabIndex = 160
        Me.GroupBox70.TabStop = False
        Me.GroupBox70.Text = "Trigger Delay"
        Me.GroupBox70.Visible = False
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(17, 35)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(53, 24)
        Me.TextBox22.TabIndex = 156
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(76, 40)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(28, 17)
        Me.Label57.TabIndex = 158
        Me.Label57.Text = "ms"
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.cbPowModeList)
        Me.GroupBox47.Controls.Add(Me.cbFreqModeList)
        Me.GroupBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox47.Location = New System.Drawing.Point(117, 12)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(103, 99)
        Me.GroupBox47.TabIndex = 115
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "Swept Parameter"
        '
        'cbPowModeList
        '
        Me.cbPowModeList.AutoSize = True
        Me.cbPowModeList.Checked = True
        Me.cbPowModeList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPowModeList.Location = New System.Drawing.Point(6, 50)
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
        Me.cbFreqModeList.Location = New System.Drawing.Point(6, 27)
        Me.cbFreqModeList.Name = "cbFreqModeList"
        Me.cbFreqModeList.Size = New System.Drawing.Size(76, 17)
        Me.cbFreqModeList.TabIndex = 0
        Me.cbFreqModeList.Text = "Frequency"
        Me.cbFreqModeList.UseVisualStyleBackColor = True
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.rbLsweepRand)
        Me.GroupBox48.Controls.Add(Me.rbLsweepUp)
        Me.GroupBox48.Controls.Add(Me.rbLsweepDown)
        Me.GroupBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox48.Location = New System.Drawing.Point(234, 12)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(88, 99)
        Me.GroupBox48.TabIndex = 114
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "Indexing"
        '
        'rbLsweepRand
        '
        Me.rbLsweepRand.AutoSize = True
        Me.rbLsweepRand.Location = New System.Drawing.Point(6, 73)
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
        Me.rbLsweepUp.Location = New System.Drawing.Point(6, 27)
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
        Me.rbLsweepDown.Location = New System.Drawing.Point(6, 50)
        Me.rbLsweepDown.Name = "rbLsweepDown"
        Me.rbLsweepDown.Size = New System.Drawing.Size(53, 17)
        Me.rbLsweepDown.TabIndex = 12
        Me.rbLsweepDown.TabStop = True
        Me.rbLsweepDown.Text = "Down"
        Me.rbLsweepDown.UseVisualStyleBackColor = True
        '
        'btnListEditor
        '
        Me.btnListEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnListEditor.Location = New System.Drawing.Point(13, 53)
        Me.btnListEditor.Name = "btnListEditor"
        Me.btnListEditor.Size = New System.Drawing.Size(98, 29)
        Me.btnListEditor.TabIndex = 113
        Me.btnListEditor.Text = "List Memory"
        Me.btnListEditor.UseVisualStyleBackColor = True
        '
        'btnsweep
        '
        Me.btnsweep.BackColor = System.Drawing.Color.Lime
        Me.btnsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.btnsweep.Location = New System.Drawing.Point(957, 640)
        Me.btnsweep.Name = "btnsweep"
        Me.btnsweep.Size = New System.Drawing.Size(94, 46)
        Me.btnsweep.TabIndex = 85
        Me.btnsweep.Text = "Apply and Close"
        Me.btnsweep.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 13)
        Me.Label15.TabIndex = 135
        Me.Label15.Text = "Sweep Channel :"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 136
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'syncSweepChEnableCb1
        '
        Me.syncSweepChEnableCb1.Controls.Add(Me.CheckBox1)
        Me.syncSweepChEnableCb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.syncSweepChEnableCb1.Location = New System.Drawing.Point(144, 17)
        Me.syncSweepChEnableCb1.Name = "syncSweepChEnableCb1"
        Me.syncSweepChEnableCb1.Size = New System.Drawing.Size(27, 36)
        Me.syncSweepChEnableCb1.TabIndex = 137
        Me.syncSweepChEnableCb1.TabStop = False
        Me.syncSweepChEnableCb1.Text = "1"
        '
        'syncSweepChEnableCb2
        '
        Me.syncSweepChEnableCb2.Controls.Add(Me.CheckBox2)
        Me.syncSweepChEnableCb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.syncSweepChEnableCb2.Location = New System.Drawing.Point(177, 17)
        Me.syncSweepChEnableCb2.Name = "syncSweepChEnableCb2"
        Me.syncSweepChEnableCb2.Size = New System.Drawing.Size(27, 36)
        Me.syncSweepChEnableCb2.TabIndex = 138
        Me.syncSweepChEnableCb2.TabStop = False
        Me.syncSweepChEnableCb2.Text = "2"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 136
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'syncSweepChEnableCb3
        '
        Me.syncSweepChEnableCb3.Controls.Add(Me.CheckBox3)
        Me.syncSweepChEnableCb3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.syncSweepChEnableCb3.Location = New System.Drawing.Point(212, 17)
        Me.syncSweepChEnableCb3.Name = "syncSweepChEnableCb3"
        Me.syncSweepChEnableCb3.Size = New System.Drawing.Size(27, 36)
        Me.syncSweepChEnableCb3.TabIndex = 138
        Me.syncSweepChEnableCb3.TabStop = False
        Me.syncSweepChEnableCb3.Text = "3"
        Me.syncSweepChEnableCb3.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 136
        Me.CheckBox3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'syncSweepChEnableCb4
        '
        Me.syncSweepChEnableCb4.Controls.Add(Me.CheckBox4)
        Me.syncSweepChEnableCb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.syncSweepChEnableCb4.Location = New System.Drawing.Point(245, 17)
        Me.syncSweepChEnableCb4.Name = "syncSweepChEnableCb4"
        Me.syncSweepChEnableCb4.Size = New System.Drawing.Size(27, 36)
        Me.syncSweepChEnableCb4.TabIndex = 138
        Me.syncSweepChEnableCb4.TabStop = False
        Me.syncSweepChEnableCb4.Text = "4"
        Me.syncSweepChEnableCb4.Visible = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 136
        Me.CheckBox4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'syncSweepChEnableCb5
        '
        Me.syncSweepChEnableCb5.Controls.Add(Me.CheckBox5)
        Me.syncSweepChEnableCb5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.syncSweepChEnableCb5.Location = New System.Drawing.Point(278, 17)
        Me.syncSweepChEnableCb5.Name = "syncSweepChEnableCb5"
        Me.syncSweepChEnableCb5.Size = New System.Drawing.Size(27, 36)
        Me.syncSweepChEnableCb5.TabIndex = 138
        Me.syncSweepChEnableCb5.TabStop = False
        Me.syncSweepChEnableCb5.Text = "5"
        Me.syncSweepChEnableCb5.Visible = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 136
        Me.CheckBox5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'syncSweepChEnableCb6
        '
        Me.syncSweepChEnableCb6.Controls.Add(Me.CheckBox6)
        Me.syncSweepChEnableCb6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.syncSweepChEnableCb6.Location = New System.Drawing.Point(311, 17)
        Me.syncSweepChEnableCb6.Name = "syncSweepChEnableCb6"
        Me.syncSweepChEnableCb6.Size = New System.Drawing.Size(27, 36)
        Me.syncSweepChEnableCb6.TabIndex = 138
        Me.syncSweepChEnableCb6.TabStop = False
        Me.syncSweepChEnableCb6.Text = "6"
        Me.syncSweepChEnableCb6.Visible = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 136
        Me.CheckBox6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'syncSweepChEnableCb7
        '
        Me.syncSweepChEnableCb7.Controls.Add(Me.CheckBox7)
        Me.syncSweepChEnableCb7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.syncSweepChEnableCb7.Location = New System.Drawing.Point(344, 17)
        Me.syncSweepChEnableCb7.Name = "syncSweepChEnableCb7"
        Me.syncSweepChEnableCb7.Size = New System.Drawing.Size(27, 36)
        Me.syncSweepChEnableCb7.TabIndex = 139
        Me.syncSweepChEnableCb7.TabStop = False
        Me.syncSweepChEnableCb7.Text = "7"
        Me.syncSweepChEnableCb7.Visible = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 136
        Me.CheckBox7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'syncSweepChEnableCb8
        '
        Me.syncSweepChEnableCb8.Controls.Add(Me.CheckBox8)
        Me.syncSweepChEnableCb8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.syncSweepChEnableCb8.Location = New System.Drawing.Point(377, 17)
        Me.syncSweepChEnableCb8.Name = "syncSweepChEnableCb8"
        Me.syncSweepChEnableCb8.Size = New System.Drawing.Size(27, 36)
        Me.syncSweepChEnableCb8.TabIndex = 140
        Me.syncSweepChEnableCb8.TabStop = False
        Me.syncSweepChEnableCb8.Text = "8"
        Me.syncSweepChEnableCb8.Visible = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 136
        Me.CheckBox8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(146, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(53, 23)
        Me.TextBox1.TabIndex = 141
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(81, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 142
        Me.Label16.Text = "Points :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(244, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(49, 13)
        Me.Label19.TabIndex = 145
        Me.Label19.Text = "On time :"
        '
        'On_Time
        '
        Me.On_Time.Location = New System.Drawing.Point(327, 16)
        Me.On_Time.Name = "On_Time"
        Me.On_Time.Size = New System.Drawing.Size(53, 23)
        Me.On_Time.TabIndex = 144
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(243, 51)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 148
        Me.Label21.Text = "Off time :"
        '
        'Off_Time
        '
        Me.Off_Time.Location = New System.Drawing.Point(327, 49)
        Me.Off_Time.Name = "Off_Time"
        Me.Off_Time.Size = New System.Drawing.Size(53, 23)
        Me.Off_Time.TabIndex = 147
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(205, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 17)
        Me.Label22.TabIndex = 152
        Me.Label22.Text = "ms"
        Me.Label22.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(33, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 13)
        Me.Label23.TabIndex = 151
        Me.Label23.Text = "Delay after INIT :"
        Me.Label23.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(146, 49)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(53, 23)
        Me.TextBox4.TabIndex = 150
        Me.TextBox4.Visible = False
        '
        'gbrepetitionmode
        '
        Me.gbrepetitionmode.Controls.Add(Me.FrSwInf)
        Me.gbrepetitionmode.Controls.Add(Me.FrSwRep)
        Me.gbrepetitionmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbrepetitionmode.Location = New System.Drawing.Point(681, 629)
        Me.gbrepetitionmode.Name = "gbrepetitionmode"
        Me.gbrepetitionmode.Size = New System.Drawing.Size(144, 53)
        Me.gbrepetitionmode.TabIndex = 154
        Me.gbrepetitionmode.TabStop = False
        Me.gbrepetitionmode.Text = "Repetitions"
        '
        'FrSwInf
        '
        Me.FrSwInf.AutoSize = True
        Me.FrSwInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrSwInf.Location = New System.Drawing.Point(53, 18)
        Me.FrSwInf.Name = "FrSwInf"
        Me.FrSwInf.Size = New System.Drawing.Size(57, 17)
        Me.FrSwInf.TabIndex = 104
        Me.FrSwInf.Text = "Infinite"
        Me.FrSwInf.UseVisualStyleBackColor = True
        '
        'FrSwRep
        '
        Me.FrSwRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrSwRep.Location = New System.Drawing.Point(7, 18)
        Me.FrSwRep.Name = "FrSwRep"
        Me.FrSwRep.Size = New System.Drawing.Size(40, 20)
        Me.FrSwRep.TabIndex = 103
        Me.FrSwRep.Text = "1"
        '
        'gbsweepmode
        '
        Me.gbsweepmode.Controls.Add(Me.FrSwRand)
        Me.gbsweepmode.Controls.Add(Me.rblog)
        Me.gbsweepmode.Controls.Add(Me.rblinear)
        Me.gbsweepmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbsweepmode.Location = New System.Drawing.Point(681, 554)
        Me.gbsweepmode.Name = "gbsweepmode"
        Me.gbsweepmode.Size = New System.Drawing.Size(144, 73)
        Me.gbsweepmode.TabIndex = 153
        Me.gbsweepmode.TabStop = False
        Me.gbsweepmode.Text = "Sweep Mode"
        '
        'FrSwRand
        '
        Me.FrSwRand.AutoSize = True
        Me.FrSwRand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrSwRand.Location = New System.Drawing.Point(7, 50)
        Me.FrSwRand.Name = "FrSwRand"
        Me.FrSwRand.Size = New System.Drawing.Size(66, 17)
        Me.FrSwRand.TabIndex = 105
        Me.FrSwRand.Text = "Random"
        Me.FrSwRand.UseVisualStyleBackColor = True
        '
        'rblog
        '
        Me.rblog.AutoSize = True
        Me.rblog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rblog.Location = New System.Drawing.Point(85, 22)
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
        Me.rblinear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rblinear.Location = New System.Drawing.Point(7, 22)
        Me.rblinear.Name = "rblinear"
        Me.rblinear.Size = New System.Drawing.Size(54, 17)
        Me.rblinear.TabIndex = 9
        Me.rblinear.TabStop = True
        Me.rblinear.Text = "Linear"
        Me.rblinear.UseVisualStyleBackColor = True
        '
        'gbAlcSweFreq
        '
        Me.gbAlcSweFreq.Controls.Add(Me.rbAlcHold_SweFreq)
        Me.gbAlcSweFreq.Controls.Add(Me.rbAlcOn_SweFreq)
        Me.gbAlcSweFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAlcSweFreq.Location = New System.Drawing.Point(831, 629)
        Me.gbAlcSweFreq.Name = "gbAlcSweFreq"
        Me.gbAlcSweFreq.Size = New System.Drawing.Size(120, 55)
        Me.gbAlcSweFreq.TabIndex = 155
        Me.gbAlcSweFreq.TabStop = False
        Me.gbAlcSweFreq.Text = "ALC Mode"
        '
        'rbAlcHold_SweFreq
        '
        Me.rbAlcHold_SweFreq.AutoSize = True
        Me.rbAlcHold_SweFreq.Checked = True
        Me.rbAlcHold_SweFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAlcHold_SweFreq.Location = New System.Drawing.Point(8, 34)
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
        Me.rbAlcOn_SweFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAlcOn_SweFreq.Location = New System.Drawing.Point(9, 17)
        Me.rbAlcOn_SweFreq.Name = "rbAlcOn_SweFreq"
        Me.rbAlcOn_SweFreq.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOn_SweFreq.TabIndex = 0
        Me.rbAlcOn_SweFreq.Text = "On"
        Me.rbAlcOn_SweFreq.UseVisualStyleBackColor = True
        '
        'gpSyncSweepBlan
        '
        Me.gpSyncSweepBlan.Controls.Add(Me.RadioButton3)
        Me.gpSyncSweepBlan.Controls.Add(Me.RadioButton1)
        Me.gpSyncSweepBlan.Controls.Add(Me.RadioButton2)
        Me.gpSyncSweepBlan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpSyncSweepBlan.Location = New System.Drawing.Point(456, 554)
        Me.gpSyncSweepBlan.Name = "gpSyncSweepBlan"
        Me.gpSyncSweepBlan.Size = New System.Drawing.Size(219, 74)
        Me.gpSyncSweepBlan.TabIndex = 154
        Me.gpSyncSweepBlan.TabStop = False
        Me.gpSyncSweepBlan.Text = "Blank RF until signal valid"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(6, 17)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(83, 17)
        Me.RadioButton3.TabIndex = 106
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "No Blanking"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(132, 17)
        Me.RadioButton1.TabIndex = 10
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Common (until all valid)"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(6, 35)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(135, 17)
        Me.RadioButton2.TabIndex = 9
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Individual (per channel)"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.CheckBox25)
        Me.GroupBox26.Controls.Add(Me.GroupBox78)
        Me.GroupBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.Location = New System.Drawing.Point(831, 554)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(220, 73)
        Me.GroupBox26.TabIndex = 156
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Function Out"
        '
        'CheckBox25
        '
        Me.CheckBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox25.Location = New System.Drawing.Point(9, 13)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(205, 30)
        Me.CheckBox25.TabIndex = 158
        Me.CheckBox25.Text = "Use Valid Signal from :"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'GroupBox78
        '
        Me.GroupBox78.Controls.Add(Me.Label32)
        Me.GroupBox78.Controls.Add(Me.TextBox13)
        Me.GroupBox78.Controls.Add(Me.CheckBox9)
        Me.GroupBox78.Enabled = False
        Me.GroupBox78.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox78.Location = New System.Drawing.Point(7, 37)
        Me.GroupBox78.Name = "GroupBox78"
        Me.GroupBox78.Size = New System.Drawing.Size(207, 34)
        Me.GroupBox78.TabIndex = 158
        Me.GroupBox78.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 13)
        Me.Label32.TabIndex = 157
        Me.Label32.Text = "Channel :"
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(62, 10)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(18, 20)
        Me.TextBox13.TabIndex = 103
        Me.TextBox13.Text = "1"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(86, 12)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(67, 17)
        Me.CheckBox9.TabIndex = 104
        Me.CheckBox9.Text = "last valid"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'gpSyncSweepBlan2
        '
        Me.gpSyncSweepBlan2.Controls.Add(Me.CheckBox10)
        Me.gpSyncSweepBlan2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.gpSyncSweepBlan2.Location = New System.Drawing.Point(456, 630)
        Me.gpSyncSweepBlan2.Name = "gpSyncSweepBlan2"
        Me.gpSyncSweepBlan2.Size = New System.Drawing.Size(219, 52)
        Me.gpSyncSweepBlan2.TabIndex = 157
        Me.gpSyncSweepBlan2.TabStop = False
        '
        'CheckBox10
        '
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(6, 14)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(181, 33)
        Me.CheckBox10.TabIndex = 104
        Me.CheckBox10.Text = "RF Blank until trigger"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.off_time_units)
        Me.GroupBox44.Controls.Add(Me.on_time_units)
        Me.GroupBox44.Controls.Add(Me.Label16)
        Me.GroupBox44.Controls.Add(Me.TextBox1)
        Me.GroupBox44.Controls.Add(Me.On_Time)
        Me.GroupBox44.Controls.Add(Me.Label19)
        Me.GroupBox44.Controls.Add(Me.Label22)
        Me.GroupBox44.Controls.Add(Me.Off_Time)
        Me.GroupBox44.Controls.Add(Me.Label23)
        Me.GroupBox44.Controls.Add(Me.Label21)
        Me.GroupBox44.Controls.Add(Me.TextBox4)
        Me.GroupBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox44.Location = New System.Drawing.Point(16, 604)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(424, 78)
        Me.GroupBox44.TabIndex = 158
        Me.GroupBox44.TabStop = False
        '
        'off_time_units
        '
        Me.off_time_units.Location = New System.Drawing.Point(381, 49)
        Me.off_time_units.Name = "off_time_units"
        Me.off_time_units.Size = New System.Drawing.Size(41, 23)
        Me.off_time_units.TabIndex = 160
        Me.off_time_units.Text = "ms"
        Me.off_time_units.UseVisualStyleBackColor = True
        '
        'on_time_units
        '
        Me.on_time_units.Location = New System.Drawing.Point(381, 16)
        Me.on_time_units.Name = "on_time_units"
        Me.on_time_units.Size = New System.Drawing.Size(41, 23)
        Me.on_time_units.TabIndex = 153
        Me.on_time_units.Text = "ms"
        Me.on_time_units.UseVisualStyleBackColor = True
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.syncSweepChEnableCb1)
        Me.GroupBox45.Controls.Add(Me.Label15)
        Me.GroupBox45.Controls.Add(Me.syncSweepChEnableCb2)
        Me.GroupBox45.Controls.Add(Me.syncSweepChEnableCb3)
        Me.GroupBox45.Controls.Add(Me.syncSweepChEnableCb4)
        Me.GroupBox45.Controls.Add(Me.syncSweepChEnableCb5)
        Me.GroupBox45.Controls.Add(Me.syncSweepChEnableCb6)
        Me.GroupBox45.Controls.Add(Me.syncSweepChEnableCb8)
        Me.GroupBox45.Controls.Add(Me.syncSweepChEnableCb7)
        Me.GroupBox45.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox45.Location = New System.Drawing.Point(16, 552)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(424, 57)
        Me.GroupBox45.TabIndex = 159
        Me.GroupBox45.TabStop = False
        '
        'SyncSweep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1066, 693)
        Me.Controls.Add(Me.GroupBox45)
        Me.Controls.Add(Me.GroupBox44)
        Me.Controls.Add(Me.gpSyncSweepBlan2)
        Me.Controls.Add(Me.GroupBox26)
        Me.Controls.Add(Me.gpSyncSweepBlan)
        Me.Controls.Add(Me.gbAlcSweFreq)
        Me.Controls.Add(Me.gbrepetitionmode)
        Me.Controls.Add(Me.gbsweepmode)
        Me.Controls.Add(Me.btnsweep)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximumSize = New System.Drawing.Size(1082, 732)
        Me.MinimumSize = New System.Drawing.Size(1082, 732)
        Me.Name = "SyncSweep"
        Me.ShowIcon = False
        Me.Text = "Synchronized Sweep"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SyncSweepCh8.ResumeLayout(False)
        Me.SyncSweepCh8.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.SyncSweepCh7.ResumeLayout(False)
        Me.SyncSweepCh7.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.SyncSweepCh6.ResumeLayout(False)
        Me.SyncSweepCh6.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.SyncSweepCh5.ResumeLayout(False)
        Me.SyncSweepCh5.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.SyncSweepCh4.ResumeLayout(False)
        Me.SyncSweepCh4.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.SyncSweepCh3.ResumeLayout(False)
        Me.SyncSweepCh3.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.SyncSweepCh2.ResumeLayout(False)
        Me.SyncSweepCh2.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.SyncSweepCh1.ResumeLayout(False)
        Me.SyncSweepCh1.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.PowerSweepCh8.ResumeLayout(False)
        Me.PowerSweepCh8.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.PowerSweepCh7.ResumeLayout(False)
        Me.PowerSweepCh7.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.PowerSweepCh6.ResumeLayout(False)
        Me.PowerSweepCh6.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.PowerSweepCh5.ResumeLayout(False)
        Me.PowerSweepCh5.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.PowerSweepCh4.ResumeLayout(False)
        Me.PowerSweepCh4.PerformLayout()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.PowerSweepCh3.ResumeLayout(False)
        Me.PowerSweepCh3.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.PowerSweepCh2.ResumeLayout(False)
        Me.PowerSweepCh2.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.PowerSweepCh1.ResumeLayout(False)
        Me.PowerSweepCh1.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.ListSweepCh2.ResumeLayout(False)
        Me.GroupBox71.ResumeLayout(False)
        Me.GroupBox71.PerformLayout()
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox50.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox51.PerformLayout()
        Me.ListSweepCh8.ResumeLayout(False)
        Me.GroupBox77.ResumeLayout(False)
        Me.GroupBox77.PerformLayout()
        Me.GroupBox68.ResumeLayout(False)
        Me.GroupBox68.PerformLayout()
        Me.GroupBox69.ResumeLayout(False)
        Me.GroupBox69.PerformLayout()
        Me.ListSweepCh7.ResumeLayout(False)
        Me.GroupBox76.ResumeLayout(False)
        Me.GroupBox76.PerformLayout()
        Me.GroupBox65.ResumeLayout(False)
        Me.GroupBox65.PerformLayout()
        Me.GroupBox66.ResumeLayout(False)
        Me.GroupBox66.PerformLayout()
        Me.ListSweepCh6.ResumeLayout(False)
        Me.GroupBox75.ResumeLayout(False)
        Me.GroupBox75.PerformLayout()
        Me.GroupBox62.ResumeLayout(False)
        Me.GroupBox62.PerformLayout()
        Me.GroupBox63.ResumeLayout(False)
        Me.GroupBox63.PerformLayout()
        Me.ListSweepCh5.ResumeLayout(False)
        Me.GroupBox74.ResumeLayout(False)
        Me.GroupBox74.PerformLayout()
        Me.GroupBox59.ResumeLayout(False)
        Me.GroupBox59.PerformLayout()
        Me.GroupBox60.ResumeLayout(False)
        Me.GroupBox60.PerformLayout()
        Me.ListSweepCh4.ResumeLayout(False)
        Me.GroupBox73.ResumeLayout(False)
        Me.GroupBox73.PerformLayout()
        Me.GroupBox56.ResumeLayout(False)
        Me.GroupBox56.PerformLayout()
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox57.PerformLayout()
        Me.ListSweepCh3.ResumeLayout(False)
        Me.GroupBox72.ResumeLayout(False)
        Me.GroupBox72.PerformLayout()
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox53.PerformLayout()
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox54.PerformLayout()
        Me.ListSweepCh1.ResumeLayout(False)
        Me.GroupBox70.ResumeLayout(False)
        Me.GroupBox70.PerformLayout()
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        Me.syncSweepChEnableCb1.ResumeLayout(False)
        Me.syncSweepChEnableCb1.PerformLayout()
        Me.syncSweepChEnableCb2.ResumeLayout(False)
        Me.syncSweepChEnableCb2.PerformLayout()
        Me.syncSweepChEnableCb3.ResumeLayout(False)
        Me.syncSweepChEnableCb3.PerformLayout()
        Me.syncSweepChEnableCb4.ResumeLayout(False)
        Me.syncSweepChEnableCb4.PerformLayout()
        Me.syncSweepChEnableCb5.ResumeLayout(False)
        Me.syncSweepChEnableCb5.PerformLayout()
        Me.syncSweepChEnableCb6.ResumeLayout(False)
        Me.syncSweepChEnableCb6.PerformLayout()
        Me.syncSweepChEnableCb7.ResumeLayout(False)
        Me.syncSweepChEnableCb7.PerformLayout()
        Me.syncSweepChEnableCb8.ResumeLayout(False)
        Me.syncSweepChEnableCb8.PerformLayout()
        Me.gbrepetitionmode.ResumeLayout(False)
        Me.gbrepetitionmode.PerformLayout()
        Me.gbsweepmode.ResumeLayout(False)
        Me.gbsweepmode.PerformLayout()
        Me.gbAlcSweFreq.ResumeLayout(False)
        Me.gbAlcSweFreq.PerformLayout()
        Me.gpSyncSweepBlan.ResumeLayout(False)
        Me.gpSyncSweepBlan.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox78.ResumeLayout(False)
        Me.GroupBox78.PerformLayout()
        Me.gpSyncSweepBlan2.ResumeLayout(False)
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
