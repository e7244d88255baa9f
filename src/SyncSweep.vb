Partial Public Class SyncSweep
    Inherits Form

    ''' <summary>
    ''' Fills the dialog from synSweepData and opens it without waiting. Channels 1 and 2 are always
    ''' read, whatever nChannels says, so synSweepData.Channels must hold at least two entries.
    ''' Channels 3 to 8 are read only when nChannels reaches their number.
    ''' </summary>
    Public Sub Show(ByRef synSweepData As SyncSweepDataClass, ByVal nChannels As Integer, ByVal apgui As ElbeNo, ByRef uFunc As APSINUnitFunctions)

        ' Each caption is replaced by the lookup of its current text. These lines therefore expect
        ' the designer captions to still be in place when they run.
        SyncSweepCh1.Text = LanguageHelper.getStringInCurrentLanguage(SyncSweepCh1.Text)
        ' Each line reads and writes a single control's caption. The one order these lines need is
        ' to run before MyBase.Show at the end, so the window appears with translated captions.
        ' Nothing here checks the returned text: whatever the lookup gives back becomes the
        ' caption.
        SyncSweepCh2.Text = LanguageHelper.getStringInCurrentLanguage(SyncSweepCh2.Text)
        SyncSweepCh3.Text = LanguageHelper.getStringInCurrentLanguage(SyncSweepCh3.Text)
        SyncSweepCh4.Text = LanguageHelper.getStringInCurrentLanguage(SyncSweepCh4.Text)
        lblstartfsweep.Text = LanguageHelper.getStringInCurrentLanguage(lblstartfsweep.Text)
        lblstopfsweep.Text = LanguageHelper.getStringInCurrentLanguage(lblstopfsweep.Text)
        Label2.Text = LanguageHelper.getStringInCurrentLanguage(Label2.Text)
        Label3.Text = LanguageHelper.getStringInCurrentLanguage(Label3.Text)

        Label1.Text = LanguageHelper.getStringInCurrentLanguage(Label1.Text)
        Label4.Text = LanguageHelper.getStringInCurrentLanguage(Label4.Text)
        Label6.Text = LanguageHelper.getStringInCurrentLanguage(Label6.Text)
        Label5.Text = LanguageHelper.getStringInCurrentLanguage(Label5.Text)

        ' Unit labels are translated here only for Apc_small0 to Apc_small7. By the mapping used
        ' further down, those are the start and stop frequency boxes of channels 1 to 4: channel 1
        ' uses Apc_small0 and Apc_small1, and channel 4 uses Apc_small7 and Apc_small6. Apc_small8
        ' to Apc_small15 keep their designer unit labels.
        Apc_small0.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small0.UnitLabel)
        Apc_small1.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small1.UnitLabel)
        Apc_small2.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small2.UnitLabel)
        Apc_small3.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small3.UnitLabel)
        Apc_small4.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small4.UnitLabel)
        Apc_small5.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small5.UnitLabel)
        Apc_small6.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small6.UnitLabel)
        Apc_small7.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small7.UnitLabel)
        ' The captions for channels 5 to 8 are translated whatever nChannels is. On a unit with
        ' fewer channels these controls keep their designer visibility, but their text is already
        ' translated.
        SyncSweepCh5.Text = LanguageHelper.getStringInCurrentLanguage(SyncSweepCh5.Text)
        SyncSweepCh6.Text = LanguageHelper.getStringInCurrentLanguage(SyncSweepCh6.Text)
        SyncSweepCh7.Text = LanguageHelper.getStringInCurrentLanguage(SyncSweepCh7.Text)
        SyncSweepCh8.Text = LanguageHelper.getStringInCurrentLanguage(SyncSweepCh8.Text)
        PowerSweepCh5.Text = LanguageHelper.getStringInCurrentLanguage(PowerSweepCh5.Text)
        PowerSweepCh6.Text = LanguageHelper.getStringInCurrentLanguage(PowerSweepCh6.Text)
        PowerSweepCh7.Text = LanguageHelper.getStringInCurrentLanguage(PowerSweepCh7.Text)
        PowerSweepCh8.Text = LanguageHelper.getStringInCurrentLanguage(PowerSweepCh8.Text)

        GroupBox18.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox18.Text)
        GroupBox19.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox19.Text)
        GroupBox20.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox20.Text)
        GroupBox21.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox21.Text)

        Label24.Text = LanguageHelper.getStringInCurrentLanguage(Label24.Text)
        Label25.Text = LanguageHelper.getStringInCurrentLanguage(Label25.Text)
        Label26.Text = LanguageHelper.getStringInCurrentLanguage(Label26.Text)
        Label27.Text = LanguageHelper.getStringInCurrentLanguage(Label27.Text)

        Label15.Text = LanguageHelper.getStringInCurrentLanguage(Label15.Text)
        Label16.Text = LanguageHelper.getStringInCurrentLanguage(Label16.Text)
        Label19.Text = LanguageHelper.getStringInCurrentLanguage(Label19.Text)

        Label21.Text = LanguageHelper.getStringInCurrentLanguage(Label21.Text)
        Label22.Text = LanguageHelper.getStringInCurrentLanguage(Label22.Text)
        Label23.Text = LanguageHelper.getStringInCurrentLanguage(Label23.Text)

        on_time_units.Text = LanguageHelper.getStringInCurrentLanguage(on_time_units.Text)
        off_time_units.Text = LanguageHelper.getStringInCurrentLanguage(off_time_units.Text)

        ' These blanking buttons are set later from RfBlanking. RadioButton3 stands for NONE,
        ' RadioButton2 for INDIVIDUAL and RadioButton1 for any other value. CheckBox10 carries
        ' TriggerBlanking.
        gpSyncSweepBlan.Text = LanguageHelper.getStringInCurrentLanguage(gpSyncSweepBlan.Text)
        RadioButton3.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton3.Text)
        RadioButton2.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton2.Text)
        RadioButton1.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton1.Text)
        CheckBox10.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox10.Text)

        ' rblinear and rblog are later set from SweepModeLin. FrSwRand is set separately from
        ' SweepRandom.
        gbsweepmode.Text = LanguageHelper.getStringInCurrentLanguage(gbsweepmode.Text)
        rblinear.Text = LanguageHelper.getStringInCurrentLanguage(rblinear.Text)
        rblog.Text = LanguageHelper.getStringInCurrentLanguage(rblog.Text)
        FrSwRand.Text = LanguageHelper.getStringInCurrentLanguage(FrSwRand.Text)

        ' FrSwInf is later checked from InfiniteRepetitions, and the infinite case also disables
        ' FrSwRep.
        gbrepetitionmode.Text = LanguageHelper.getStringInCurrentLanguage(gbrepetitionmode.Text)
        FrSwInf.Text = LanguageHelper.getStringInCurrentLanguage(FrSwInf.Text)

        ' In this group, CheckBox25 is later loaded from FuncOutValid, and CheckBox9 is checked
        ' only when ValidOut is 0.
        GroupBox26.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox26.Text)
        CheckBox25.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox25.Text)
        Label32.Text = LanguageHelper.getStringInCurrentLanguage(Label32.Text)
        CheckBox9.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox9.Text)

        ' The two ALC buttons are later set from AlcHold: rbAlcHold_SweFreq when it is True,
        ' rbAlcOn_SweFreq otherwise.
        gbAlcSweFreq.Text = LanguageHelper.getStringInCurrentLanguage(gbAlcSweFreq.Text)
        rbAlcOn_SweFreq.Text = LanguageHelper.getStringInCurrentLanguage(rbAlcOn_SweFreq.Text)
        rbAlcHold_SweFreq.Text = LanguageHelper.getStringInCurrentLanguage(rbAlcHold_SweFreq.Text)

        btnsweep.Text = LanguageHelper.getStringInCurrentLanguage(btnsweep.Text)

        ' The window title goes through the same lookup as every other caption, before
        ' MyBase.Show, so the form opens here with a translated title.
        Me.Text = LanguageHelper.getStringInCurrentLanguage(Me.Text)
        ' SelectedIndex is later given one of three values, 0, 1 or 2, so TabControl1 is expected
        ' to hold at least three pages.
        TabPage1.Text = LanguageHelper.getStringInCurrentLanguage(TabPage1.Text)
        TabPage2.Text = LanguageHelper.getStringInCurrentLanguage(TabPage2.Text)
        TabPage3.Text = LanguageHelper.getStringInCurrentLanguage(TabPage3.Text)

        ' PowerSweepCh1 to PowerSweepCh4 are translated here and PowerSweepCh5 to PowerSweepCh8
        ' earlier, so all eight power captions pass through the lookup once.
        PowerSweepCh1.Text = LanguageHelper.getStringInCurrentLanguage(PowerSweepCh1.Text)
        PowerSweepCh2.Text = LanguageHelper.getStringInCurrentLanguage(PowerSweepCh2.Text)
        PowerSweepCh3.Text = LanguageHelper.getStringInCurrentLanguage(PowerSweepCh3.Text)
        PowerSweepCh4.Text = LanguageHelper.getStringInCurrentLanguage(PowerSweepCh4.Text)

        Label34.Text = LanguageHelper.getStringInCurrentLanguage(Label34.Text)
        Label35.Text = LanguageHelper.getStringInCurrentLanguage(Label35.Text)
        Label38.Text = LanguageHelper.getStringInCurrentLanguage(Label38.Text)
        Label37.Text = LanguageHelper.getStringInCurrentLanguage(Label37.Text)
        Label41.Text = LanguageHelper.getStringInCurrentLanguage(Label41.Text)
        Label40.Text = LanguageHelper.getStringInCurrentLanguage(Label40.Text)
        Label44.Text = LanguageHelper.getStringInCurrentLanguage(Label44.Text)
        Label43.Text = LanguageHelper.getStringInCurrentLanguage(Label43.Text)

        GroupBox35.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox35.Text)
        GroupBox33.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox33.Text)
        GroupBox31.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox31.Text)
        GroupBox29.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox29.Text)

        Label33.Text = LanguageHelper.getStringInCurrentLanguage(Label33.Text)
        Label36.Text = LanguageHelper.getStringInCurrentLanguage(Label36.Text)
        Label39.Text = LanguageHelper.getStringInCurrentLanguage(Label39.Text)
        Label42.Text = LanguageHelper.getStringInCurrentLanguage(Label42.Text)

        ' Power unit labels are translated only for apPowStar and Apc_small16 to Apc_small22.
        ' These are the start and stop power boxes of channels 1 to 4: channel 2 uses Apc_small18
        ' and Apc_small17, and channel 4 uses Apc_small22 and Apc_small21. Apc_small23 to
        ' Apc_small30 keep their designer labels.
        apPowStar.UnitLabel = LanguageHelper.getStringInCurrentLanguage(apPowStar.UnitLabel)
        Apc_small16.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small16.UnitLabel)
        Apc_small18.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small18.UnitLabel)
        Apc_small17.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small17.UnitLabel)
        Apc_small20.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small20.UnitLabel)
        Apc_small19.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small19.UnitLabel)
        Apc_small22.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small22.UnitLabel)
        Apc_small21.UnitLabel = LanguageHelper.getStringInCurrentLanguage(Apc_small21.UnitLabel)

        ' All eight list captions are translated. Only ListSweepCh3 to ListSweepCh8 are made
        ' visible later, each when nChannels reaches its number.
        ListSweepCh1.Text = LanguageHelper.getStringInCurrentLanguage(ListSweepCh1.Text)
        ListSweepCh2.Text = LanguageHelper.getStringInCurrentLanguage(ListSweepCh2.Text)
        ListSweepCh3.Text = LanguageHelper.getStringInCurrentLanguage(ListSweepCh3.Text)
        ListSweepCh4.Text = LanguageHelper.getStringInCurrentLanguage(ListSweepCh4.Text)
        ListSweepCh5.Text = LanguageHelper.getStringInCurrentLanguage(ListSweepCh5.Text)
        ListSweepCh6.Text = LanguageHelper.getStringInCurrentLanguage(ListSweepCh6.Text)
        ListSweepCh7.Text = LanguageHelper.getStringInCurrentLanguage(ListSweepCh7.Text)
        ListSweepCh8.Text = LanguageHelper.getStringInCurrentLanguage(ListSweepCh8.Text)

        ' btnListEditor and the odd-numbered Button1 to Button13 make eight buttons. Even-numbered
        ' buttons are not passed through the lookup in this method.
        btnListEditor.Text = LanguageHelper.getStringInCurrentLanguage(btnListEditor.Text)
        Button1.Text = LanguageHelper.getStringInCurrentLanguage(Button1.Text)
        Button3.Text = LanguageHelper.getStringInCurrentLanguage(Button3.Text)
        Button5.Text = LanguageHelper.getStringInCurrentLanguage(Button5.Text)
        Button7.Text = LanguageHelper.getStringInCurrentLanguage(Button7.Text)
        Button9.Text = LanguageHelper.getStringInCurrentLanguage(Button9.Text)
        Button11.Text = LanguageHelper.getStringInCurrentLanguage(Button11.Text)
        Button13.Text = LanguageHelper.getStringInCurrentLanguage(Button13.Text)

        ' The group boxes are translated in three runs: GroupBox47 to GroupBox68 in steps of
        ' three, GroupBox48 to GroupBox69 in steps of three, then GroupBox70 to GroupBox77.
        ' Numbers between the runs, such as GroupBox49 or GroupBox52, keep their designer text
        ' here.
        GroupBox47.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox47.Text)
        GroupBox50.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox50.Text)
        GroupBox53.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox53.Text)
        GroupBox56.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox56.Text)
        GroupBox59.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox59.Text)
        GroupBox62.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox62.Text)
        GroupBox65.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox65.Text)
        GroupBox68.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox68.Text)
        GroupBox48.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox48.Text)
        GroupBox51.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox51.Text)
        GroupBox54.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox54.Text)
        GroupBox57.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox57.Text)
        GroupBox60.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox60.Text)
        GroupBox63.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox63.Text)
        GroupBox66.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox66.Text)
        GroupBox69.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox69.Text)
        GroupBox70.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox70.Text)
        GroupBox71.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox71.Text)
        GroupBox72.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox72.Text)
        GroupBox73.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox73.Text)
        GroupBox74.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox74.Text)
        GroupBox75.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox75.Text)
        GroupBox76.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox76.Text)
        GroupBox77.Text = LanguageHelper.getStringInCurrentLanguage(GroupBox77.Text)
        ' cbFreqModeList and cbPowModeList are channel 1's list flags. CheckBox11 to CheckBox24
        ' are the list flags of channels 2 to 8, two per channel, from CheckBox12 and CheckBox11
        ' for channel 2 up to CheckBox24 and CheckBox23 for channel 8.
        cbFreqModeList.Text = LanguageHelper.getStringInCurrentLanguage(cbFreqModeList.Text)
        cbPowModeList.Text = LanguageHelper.getStringInCurrentLanguage(cbPowModeList.Text)
        CheckBox11.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox11.Text)
        CheckBox12.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox12.Text)
        CheckBox13.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox13.Text)
        CheckBox14.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox14.Text)
        CheckBox15.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox15.Text)
        CheckBox16.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox16.Text)
        CheckBox17.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox17.Text)
        CheckBox18.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox18.Text)
        CheckBox19.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox19.Text)
        CheckBox20.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox20.Text)
        CheckBox21.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox21.Text)
        CheckBox22.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox22.Text)
        CheckBox23.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox23.Text)
        CheckBox24.Text = LanguageHelper.getStringInCurrentLanguage(CheckBox24.Text)
        ' rbLsweepUp, rbLsweepDown and rbLsweepRand are channel 1's indexing buttons, set later
        ' from LIST_SWEEP_INDEXING of Channels(0).
        rbLsweepUp.Text = LanguageHelper.getStringInCurrentLanguage(rbLsweepUp.Text)
        rbLsweepDown.Text = LanguageHelper.getStringInCurrentLanguage(rbLsweepDown.Text)
        rbLsweepRand.Text = LanguageHelper.getStringInCurrentLanguage(rbLsweepRand.Text)

        ' RadioButton4 to RadioButton24 are twenty-one buttons, three per channel for channels 2
        ' to 8. They run from RadioButton4 to RadioButton6 for channel 2 up to RadioButton22 to
        ' RadioButton24 for channel 8.
        RadioButton4.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton4.Text)
        RadioButton5.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton5.Text)
        RadioButton6.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton6.Text)
        RadioButton7.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton7.Text)
        RadioButton8.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton8.Text)
        RadioButton9.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton9.Text)
        RadioButton10.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton10.Text)
        RadioButton11.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton11.Text)
        RadioButton12.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton12.Text)
        RadioButton13.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton13.Text)
        RadioButton14.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton14.Text)
        RadioButton15.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton15.Text)
        RadioButton16.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton16.Text)
        RadioButton17.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton17.Text)
        RadioButton18.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton18.Text)
        RadioButton19.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton19.Text)
        RadioButton20.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton20.Text)
        RadioButton21.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton21.Text)
        RadioButton22.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton22.Text)
        RadioButton23.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton23.Text)
        RadioButton24.Text = LanguageHelper.getStringInCurrentLanguage(RadioButton24.Text)

        Label57.Text = LanguageHelper.getStringInCurrentLanguage(Label57.Text)
        Label58.Text = LanguageHelper.getStringInCurrentLanguage(Label58.Text)
        Label59.Text = LanguageHelper.getStringInCurrentLanguage(Label59.Text)
        Label60.Text = LanguageHelper.getStringInCurrentLanguage(Label60.Text)
        Label61.Text = LanguageHelper.getStringInCurrentLanguage(Label61.Text)
        Label62.Text = LanguageHelper.getStringInCurrentLanguage(Label62.Text)
        Label63.Text = LanguageHelper.getStringInCurrentLanguage(Label63.Text)
        Label64.Text = LanguageHelper.getStringInCurrentLanguage(Label64.Text)

        ' ElbeNo is both the type of apgui and the name of this field. Inside the With blocks
        ' below, the bare ElbeNo passed to each APSINListEditor is this field, so it must be
        ' assigned before those constructors run.
        Me.ElbeNo = apgui
        ' The parameter has the same name as the field, so Me is needed to reach the field. The
        ' channel checks below read the stored field.
        Me.nChannels = nChannels
        Me.mySyncSweepData = synSweepData
        ' Cleared on every opening, so a failure recorded in an earlier session does not carry
        ' over.
        Me.configurationFailure = False
        ' On_Time and Off_Time are filled below from millisecond values, so the time unit is fixed
        ' at milliseconds before them.
        Me.setTimeUnits(Units.TimeUnits.milliseconds)
        ' Inside this method, bare uFunc names the parameter, so the editors below receive the
        ' parameter, and this line stores the same value in the field. Neither ByRef parameter is
        ' reassigned here, so the caller's variables are left as they were.
        Me.uFunc = uFunc

        ' Everything in this block reads from mySyncSweepData, the object just stored from
        ' synSweepData.
        With mySyncSweepData
            'Updating APC freq range

            Apc_small0.MinVal = .RangeSettings.FREQ_MIN
            ' The limits are written to all sixteen frequency boxes, two per channel, before any
            ' SetVal below. This includes the boxes of channels this unit does not have.
            Apc_small1.MinVal = .RangeSettings.FREQ_MIN
            ' All sixteen boxes receive the same FREQ_MIN and, below, the same FREQ_MAX. The
            ' frequency limits are therefore identical for every channel, and nothing here sets a
            ' per-channel range.
            Apc_small2.MinVal = .RangeSettings.FREQ_MIN
            Apc_small3.MinVal = .RangeSettings.FREQ_MIN
            Apc_small4.MinVal = .RangeSettings.FREQ_MIN
            Apc_small5.MinVal = .RangeSettings.FREQ_MIN
            Apc_small6.MinVal = .RangeSettings.FREQ_MIN
            Apc_small7.MinVal = .RangeSettings.FREQ_MIN
            Apc_small8.MinVal = .RangeSettings.FREQ_MIN
            Apc_small9.MinVal = .RangeSettings.FREQ_MIN
            Apc_small10.MinVal = .RangeSettings.FREQ_MIN
            Apc_small11.MinVal = .RangeSettings.FREQ_MIN
            Apc_small12.MinVal = .RangeSettings.FREQ_MIN
            Apc_small13.MinVal = .RangeSettings.FREQ_MIN
            Apc_small14.MinVal = .RangeSettings.FREQ_MIN
            Apc_small15.MinVal = .RangeSettings.FREQ_MIN

            ' Channel k's frequency pair is Apc_small(2k-2) and Apc_small(2k-1), which is why the
            ' boxes run from Apc_small0 to Apc_small15. Channel 1 takes 0 and 1, and channel 8
            ' takes 14 and 15.
            Apc_small0.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small1.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small2.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small3.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small4.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small5.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small6.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small7.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small8.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small9.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small10.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small11.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small12.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small13.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small14.MaxVal = .RangeSettings.FREQ_MAX
            Apc_small15.MaxVal = .RangeSettings.FREQ_MAX

            'Updating APC power range

            apPowStar.MinStep = .RangeSettings.POW_STEP
            ' apPowStar and Apc_small16 to Apc_small30 are the power boxes. Step, minimum and
            ' maximum all come from RangeSettings and are set before any power value is loaded.
            Apc_small16.MinStep = .RangeSettings.POW_STEP
            ' MinStep is set only on the power boxes. The frequency boxes get their minimum and
            ' maximum from RangeSettings but no step, so they keep whatever step they already
            ' have.
            Apc_small17.MinStep = .RangeSettings.POW_STEP
            Apc_small18.MinStep = .RangeSettings.POW_STEP
            Apc_small19.MinStep = .RangeSettings.POW_STEP
            Apc_small20.MinStep = .RangeSettings.POW_STEP
            Apc_small21.MinStep = .RangeSettings.POW_STEP
            Apc_small22.MinStep = .RangeSettings.POW_STEP
            Apc_small23.MinStep = .RangeSettings.POW_STEP
            Apc_small24.MinStep = .RangeSettings.POW_STEP
            Apc_small25.MinStep = .RangeSettings.POW_STEP
            Apc_small26.MinStep = .RangeSettings.POW_STEP
            Apc_small27.MinStep = .RangeSettings.POW_STEP
            Apc_small28.MinStep = .RangeSettings.POW_STEP
            Apc_small29.MinStep = .RangeSettings.POW_STEP
            Apc_small30.MinStep = .RangeSettings.POW_STEP

            apPowStar.MinVal = .RangeSettings.POW_MIN
            ' apPowStar serves as channel 1's start power box, so the power limits cover sixteen
            ' boxes in all: apPowStar plus the fifteen numbered boxes Apc_small16 to Apc_small30.
            Apc_small16.MinVal = .RangeSettings.POW_MIN
            Apc_small17.MinVal = .RangeSettings.POW_MIN
            Apc_small18.MinVal = .RangeSettings.POW_MIN
            Apc_small19.MinVal = .RangeSettings.POW_MIN
            Apc_small20.MinVal = .RangeSettings.POW_MIN
            Apc_small21.MinVal = .RangeSettings.POW_MIN
            Apc_small22.MinVal = .RangeSettings.POW_MIN
            Apc_small23.MinVal = .RangeSettings.POW_MIN
            Apc_small24.MinVal = .RangeSettings.POW_MIN
            Apc_small25.MinVal = .RangeSettings.POW_MIN
            Apc_small26.MinVal = .RangeSettings.POW_MIN
            Apc_small27.MinVal = .RangeSettings.POW_MIN
            Apc_small28.MinVal = .RangeSettings.POW_MIN
            Apc_small29.MinVal = .RangeSettings.POW_MIN
            Apc_small30.MinVal = .RangeSettings.POW_MIN

            apPowStar.MaxVal = .RangeSettings.POW_MAX
            Apc_small16.MaxVal = .RangeSettings.POW_MAX
            Apc_small17.MaxVal = .RangeSettings.POW_MAX
            Apc_small18.MaxVal = .RangeSettings.POW_MAX
            Apc_small19.MaxVal = .RangeSettings.POW_MAX
            Apc_small20.MaxVal = .RangeSettings.POW_MAX
            Apc_small21.MaxVal = .RangeSettings.POW_MAX
            Apc_small22.MaxVal = .RangeSettings.POW_MAX
            Apc_small23.MaxVal = .RangeSettings.POW_MAX
            Apc_small24.MaxVal = .RangeSettings.POW_MAX
            Apc_small25.MaxVal = .RangeSettings.POW_MAX
            Apc_small26.MaxVal = .RangeSettings.POW_MAX
            Apc_small27.MaxVal = .RangeSettings.POW_MAX
            Apc_small28.MaxVal = .RangeSettings.POW_MAX
            Apc_small29.MaxVal = .RangeSettings.POW_MAX
            Apc_small30.MaxVal = .RangeSettings.POW_MAX

            'Synthesizer 1

            With .Channels(0)
                ' Channel 1 also follows the CheckBox(k) rule for its sweep flag and the
                ' TextBox(k+4) rule for its delay, here CheckBox1 and TextBox5. Its list flags and
                ' indexing buttons, however, are separately named controls.
                CheckBox1.Checked = .SWEEP_CHANNEL
                ' For channel 1 the lower-numbered box takes the start frequency and the next one
                ' the stop. From channel 2 on the order flips: the odd-numbered box holds the
                ' start and the even one the stop. Channel 1's power start is apPowStar, with
                ' Apc_small16 as its stop.
                Apc_small0.SetVal(.START_FREQ, False)
                Apc_small1.SetVal(.STOP_FREQ, False)
                apPowStar.SetVal(.START_POW, False)
                Apc_small16.SetVal(.STOP_POW, False)
                ' The delay is assigned as it stands, with no ToString or APConv call, unlike
                ' Points and TriggerDelayMs further down. Every channel's delay box is filled the
                ' same way.
                TextBox5.Text = .CHANNEL_DELAY_MS
                ' The editor receives the 1-based channel number, while its slot in
                ' ApsinListEditor is 0-based; channel 1 goes into slot 0. A new editor is assigned
                ' to the slot every time the dialog is shown.
                ApsinListEditor(0) = New APSINListEditor(ElbeNo, 1, uFunc)
                ' Only UP and DOWN are tested. Any other indexing value selects the random button,
                ' not just an explicit random setting.
                If .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP Then
                    ' Only the matching button is set, and nothing in this method clears the other
                    ' two. A single selected indexing button therefore depends on the three being
                    ' grouped as radio buttons. The same pattern recurs for each channel and for
                    ' the blanking, sweep mode and ALC buttons.
                    rbLsweepUp.Checked = True
                ElseIf .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN Then
                    rbLsweepDown.Checked = True
                Else
                    rbLsweepRand.Checked = True
                End If
                ' Both branches assign, so the box ends up equal to the flag whatever state it was
                ' in before this call. The If and Else together amount to copying LIST_SWEEP_FREQ
                ' into Checked, and the same holds for every list flag below.
                If .LIST_SWEEP_FREQ = True Then
                    cbFreqModeList.Checked = True
                Else
                    cbFreqModeList.Checked = False
                End If
                If .LIST_SWEEP_POW = True Then
                    cbPowModeList.Checked = True
                Else
                    cbPowModeList.Checked = False
                End If

            End With

            'Synthesizer 2

            With .Channels(1)
                CheckBox2.Checked = .SWEEP_CHANNEL
                ' From channel 2 to channel 8, channel k uses CheckBox(k) for its sweep flag and
                ' Apc_small(2k-1) and Apc_small(2k-2) for start and stop frequency. Its delay is
                ' in TextBox(k+4), and CheckBox(2k+8) and CheckBox(2k+7) hold list frequency and
                ' list power. RadioButton(3k-1), (3k) and (3k-2) give up, down and random. From
                ' channel 2 to channel 7, start and stop power use Apc_small(2k+14) and
                ' Apc_small(2k+13). Channel 2 gives Apc_small3, Apc_small2, Apc_small18,
                ' Apc_small17, TextBox6, CheckBox12, CheckBox11 and RadioButton5, 6 and 4.
                Apc_small3.SetVal(.START_FREQ, False)
                Apc_small2.SetVal(.STOP_FREQ, False)
                Apc_small18.SetVal(.START_POW, False)
                Apc_small17.SetVal(.STOP_POW, False)
                TextBox6.Text = .CHANNEL_DELAY_MS
                ' Slot 1 gets the editor for channel number 2, and every branch below keeps that
                ' offset up to slot 7 for channel 8. ApsinListEditor must therefore hold at least
                ' eight slots when nChannels is 8.
                ApsinListEditor(1) = New APSINListEditor(ElbeNo, 2, uFunc)
                If .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP Then
                    RadioButton5.Checked = True
                ElseIf .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN Then
                    RadioButton6.Checked = True
                Else
                    RadioButton4.Checked = True
                End If
                If .LIST_SWEEP_FREQ = True Then
                    CheckBox12.Checked = True
                Else
                    CheckBox12.Checked = False
                End If
                If .LIST_SWEEP_POW = True Then
                    CheckBox11.Checked = True
                Else
                    CheckBox11.Checked = False
                End If

            End With

            ' Controls for channels 3 to 8 are only ever made visible here, never hidden. On a
            ' unit with fewer channels they keep the visibility set in the designer, and their
            ' ApsinListEditor slots are not assigned by this call.
            If (Me.nChannels >= 3) Then
                'Synthesizer 3
                With .Channels(2)
                    ' Channels(2) is channel 3. Channel k always reads Channels(k-1), so Channels
                    ' needs at least nChannels entries; nChannels 8 reads up to Channels(7).
                    CheckBox3.Checked = .SWEEP_CHANNEL
                    ' Channel 3 by the mapping: start and stop frequency go in Apc_small5 and
                    ' Apc_small4, power in Apc_small20 and Apc_small19, and the delay in TextBox7.
                    ' Its list flags are CheckBox14 and CheckBox13, and its indexing buttons
                    ' RadioButton8, 9 and 7.
                    Apc_small5.SetVal(.START_FREQ, False)
                    Apc_small4.SetVal(.STOP_FREQ, False)
                    Apc_small20.SetVal(.START_POW, False)
                    Apc_small19.SetVal(.STOP_POW, False)
                    ' The values are loaded before the controls are revealed. Because the form
                    ' itself appears only at the final MyBase.Show, this order has no visible
                    ' effect inside this method.
                    SyncSweepCh3.Visible = True
                    syncSweepChEnableCb3.Visible = True
                    PowerSweepCh3.Visible = True
                    ListSweepCh3.Visible = True
                    TextBox7.Text = .CHANNEL_DELAY_MS
                    ApsinListEditor(2) = New APSINListEditor(ElbeNo, 3, uFunc)
                    If .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP Then
                        RadioButton8.Checked = True
                    ElseIf .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN Then
                        RadioButton9.Checked = True
                    Else 'RANDOM
                        RadioButton7.Checked = True
                    End If
                    If .LIST_SWEEP_FREQ = True Then
                        CheckBox14.Checked = True
                    Else
                        CheckBox14.Checked = False
                    End If
                    If .LIST_SWEEP_POW = True Then
                        CheckBox13.Checked = True
                    Else
                        CheckBox13.Checked = False
                    End If
                End With
            End If

            ' Each branch tests nChannels on its own instead of nesting. With rising thresholds,
            ' nChannels 5 enters the branches for 3, 4 and 5 and skips 6 to 8. Any value above 8
            ' enters all six, and 2 or less enters none.
            If (Me.nChannels >= 4) Then
                'Synthesizer 4
                With .Channels(3)
                    CheckBox4.Checked = .SWEEP_CHANNEL
                    Apc_small7.SetVal(.START_FREQ, False)
                    Apc_small6.SetVal(.STOP_FREQ, False)
                    Apc_small22.SetVal(.START_POW, False)
                    Apc_small21.SetVal(.STOP_POW, False)
                    SyncSweepCh4.Visible = True
                    syncSweepChEnableCb4.Visible = True
                    PowerSweepCh4.Visible = True
                    ListSweepCh4.Visible = True
                    TextBox8.Text = .CHANNEL_DELAY_MS
                    ' Channel 4's editor goes into slot 3 and is built with channel number 4. This
                    ' call leaves slot 3 unassigned when nChannels is below 4.
                    ApsinListEditor(3) = New APSINListEditor(ElbeNo, 4, uFunc)
                    If .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP Then
                        RadioButton11.Checked = True
                    ElseIf .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN Then
                        RadioButton12.Checked = True
                    Else 'RANDOM
                        RadioButton10.Checked = True
                    End If
                    If .LIST_SWEEP_FREQ = True Then
                        CheckBox16.Checked = True
                    Else
                        CheckBox16.Checked = False
                    End If
                    If .LIST_SWEEP_POW = True Then
                        CheckBox15.Checked = True
                    Else
                        CheckBox15.Checked = False
                    End If
                End With
            End If

            If (Me.nChannels >= 5) Then
                'Synthesizer 5
                With .Channels(4)
                    CheckBox5.Checked = .SWEEP_CHANNEL
                    ' Channel 5 worked through the mapping: 2k-1 = 9 and 2k-2 = 8 give Apc_small9
                    ' for start and Apc_small8 for stop, and 2k+14 = 24 and 2k+13 = 23 give the
                    ' power boxes. k+4 = 9 gives TextBox9, and the list and indexing controls are
                    ' CheckBox18, CheckBox17 and RadioButton14, 15 and 13.
                    Apc_small9.SetVal(.START_FREQ, False)
                    Apc_small8.SetVal(.STOP_FREQ, False)
                    Apc_small24.SetVal(.START_POW, False)
                    Apc_small23.SetVal(.STOP_POW, False)
                    SyncSweepCh5.Visible = True
                    syncSweepChEnableCb5.Visible = True
                    PowerSweepCh5.Visible = True
                    ListSweepCh5.Visible = True
                    TextBox9.Text = .CHANNEL_DELAY_MS
                    ApsinListEditor(4) = New APSINListEditor(ElbeNo, 5, uFunc)
                    If .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP Then
                        RadioButton14.Checked = True
                    ElseIf .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN Then
                        RadioButton15.Checked = True
                    Else 'RANDOM
                        RadioButton13.Checked = True
                    End If
                    If .LIST_SWEEP_FREQ = True Then
                        CheckBox18.Checked = True
                    Else
                        CheckBox18.Checked = False
                    End If
                    If .LIST_SWEEP_POW = True Then
                        CheckBox17.Checked = True
                    Else
                        CheckBox17.Checked = False
                    End If
                End With
            End If

            If (Me.nChannels >= 6) Then
                'Synthesizer 6
                With .Channels(5)
                    CheckBox6.Checked = .SWEEP_CHANNEL
                    Apc_small11.SetVal(.START_FREQ, False)
                    Apc_small10.SetVal(.STOP_FREQ, False)
                    Apc_small26.SetVal(.START_POW, False)
                    Apc_small25.SetVal(.STOP_POW, False)
                    SyncSweepCh6.Visible = True
                    syncSweepChEnableCb6.Visible = True
                    PowerSweepCh6.Visible = True
                    ListSweepCh6.Visible = True
                    TextBox10.Text = .CHANNEL_DELAY_MS
                    ApsinListEditor(5) = New APSINListEditor(ElbeNo, 6, uFunc)
                    If .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP Then
                        RadioButton17.Checked = True
                    ElseIf .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN Then
                        RadioButton18.Checked = True
                    Else 'RANDOM
                        RadioButton16.Checked = True
                    End If
                    If .LIST_SWEEP_FREQ = True Then
                        CheckBox20.Checked = True
                    Else
                        CheckBox20.Checked = False
                    End If
                    If .LIST_SWEEP_POW = True Then
                        CheckBox19.Checked = True
                    Else
                        CheckBox19.Checked = False
                    End If
                End With
            End If

            If (Me.nChannels >= 7) Then
                'Synthesizer 7
                With .Channels(6)
                    CheckBox7.Checked = .SWEEP_CHANNEL
                    Apc_small13.SetVal(.START_FREQ, False)
                    Apc_small12.SetVal(.STOP_FREQ, False)
                    Apc_small28.SetVal(.START_POW, False)
                    Apc_small27.SetVal(.STOP_POW, False)
                    SyncSweepCh7.Visible = True
                    syncSweepChEnableCb7.Visible = True
                    PowerSweepCh7.Visible = True
                    ListSweepCh7.Visible = True
                    TextBox11.Text = .CHANNEL_DELAY_MS
                    ApsinListEditor(6) = New APSINListEditor(ElbeNo, 7, uFunc)
                    If .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP Then
                        RadioButton20.Checked = True
                    ElseIf .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN Then
                        RadioButton21.Checked = True
                    Else 'RANDOM
                        RadioButton19.Checked = True
                    End If
                    If .LIST_SWEEP_FREQ = True Then
                        CheckBox22.Checked = True
                    Else
                        CheckBox22.Checked = False
                    End If
                    If .LIST_SWEEP_POW = True Then
                        CheckBox21.Checked = True
                    Else
                        CheckBox21.Checked = False
                    End If
                End With
            End If

            If (Me.nChannels >= 8) Then
                'Synthesizer 8
                With .Channels(7)
                    CheckBox8.Checked = .SWEEP_CHANNEL
                    ' Channel 8 ends the frequency runs: Apc_small15 and Apc_small14 are the last
                    ' of the sixteen frequency boxes, and TextBox12, at k+4 = 12, is the last
                    ' delay box.
                    Apc_small15.SetVal(.START_FREQ, False)
                    Apc_small14.SetVal(.STOP_FREQ, False)
                    Apc_small30.SetVal(.START_POW, False)
                    Apc_small30.SetVal(.STOP_POW, False) 'No power sweep possible for
                    SyncSweepCh8.Visible = True
                    syncSweepChEnableCb8.Visible = True
                    ListSweepCh8.Visible = True
                    TextBox12.Text = .CHANNEL_DELAY_MS
                    ApsinListEditor(7) = New APSINListEditor(ElbeNo, 8, uFunc)
                    ' For channel 8, 3k-1 = 23, 3k = 24 and 3k-2 = 22. These are the last of the
                    ' indexing buttons, which begin at RadioButton4 for channel 2.
                    If .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP Then
                        RadioButton23.Checked = True
                    ElseIf .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN Then
                        RadioButton24.Checked = True
                    Else 'RANDOM
                        RadioButton22.Checked = True
                    End If
                    If .LIST_SWEEP_FREQ = True Then
                        CheckBox24.Checked = True
                    Else
                        CheckBox24.Checked = False
                    End If
                    If .LIST_SWEEP_POW = True Then
                        CheckBox23.Checked = True
                    Else
                        CheckBox23.Checked = False
                    End If
                End With
            End If

            ' Points and TriggerDelayMs become text through ToString, which formats numbers in the
            ' current culture. The on and off times use APConv.ToStr instead, so their text takes
            ' whatever format that helper produces.
            TextBox1.Text = .Points.ToString
            On_Time.Text = APConv.ToStr(.OnTimeMs)  ' Ten pp
            Off_Time.Text = APConv.ToStr(.OffTimeMs) ' Ten pp
            TextBox4.Text = .TriggerDelayMs.ToString


            ' Any blanking value other than NONE or INDIVIDUAL selects RadioButton1.
            If .RfBlanking = RF_BLANKING.NONE Then
                ' NONE maps to RadioButton3 and INDIVIDUAL to RadioButton2, so the buttons are
                ' tested in the reverse of their numbering, with RadioButton1 as the catch-all.
                RadioButton3.Checked = True
            ElseIf .RfBlanking = RF_BLANKING.INDIVIDUAL Then
                RadioButton2.Checked = True
            Else
                RadioButton1.Checked = True
            End If
            ' SweepModeLin is tested twice instead of with Else. Because it is a Boolean, exactly
            ' one of the two buttons ends up checked.
            If .SweepModeLin = True Then rblinear.Checked = True
            If .SweepModeLin = False Then rblog.Checked = True

            ' AlcHold False means the ALC is on, so one of the two buttons is always checked.
            If .AlcHold = True Then
                rbAlcHold_SweFreq.Checked = True
            Else
                rbAlcOn_SweFreq.Checked = True
            End If

            ' The random flag is loaded on its own, apart from the linear or log buttons above. As
            ' far as this method goes, random and either spacing can be selected together.
            FrSwRand.Checked = .SweepRandom
            ' The repetition count is loaded even when repetitions are infinite, so the box keeps
            ' the stored number while it is disabled.
            FrSwRep.Text = .Repetitions.ToString

            If .InfiniteRepetitions Then
                FrSwRep.Enabled = False
                FrSwInf.Checked = True
            Else
                FrSwInf.Checked = False
            End If


            ' A ValidOut of 0 is shown as CheckBox9 checked, with the count box disabled and
            ' reading 1. Any other value goes into the box, which is enabled, with CheckBox9
            ' cleared. For example, ValidOut 5 shows "5", editable and unchecked.
            If .ValidOut = 0 Then
                TextBox13.Text = "1"
                TextBox13.Enabled = False
                CheckBox9.Checked = True
            Else
                TextBox13.Text = .ValidOut
                TextBox13.Enabled = True
                CheckBox9.Checked = False
            End If

            ' Trigger blanking is copied straight into CheckBox10, whose caption was translated
            ' with the blanking buttons. Unlike the list flags, this one is assigned without an If
            ' and Else.
            CheckBox10.Checked = .TriggerBlanking

            ' Tab positions are fixed: frequency is 0 and power is 1. Any mode other than FREQ or
            ' POW lands on the third tab.
            If .SweepMode = SWEEP_MODE.FREQ Then
                TabControl1.SelectedIndex = 0
            ElseIf .SweepMode = SWEEP_MODE.POW Then
                ' The handler call below runs for whichever index was chosen, so the tab-dependent
                ' setup runs at least once here, even when the index did change.
                TabControl1.SelectedIndex = 1
            Else
                TabControl1.SelectedIndex = 2
            End If

            ' Assigning SelectedIndex the index it already holds raises no SelectedIndexChanged
            ' event. Without this direct call, opening on the frequency tab would never run the
            ' tab-dependent setup. The handler receives Nothing for its event args, so it must not
            ' read them.
            Me.TabControl1_IndexChange(Me, Nothing)

            ' FuncOutValid is loaded into CheckBox25 before the handler call below, so that call
            ' sees the box in its final state.
            If .FuncOutValid Then
                CheckBox25.Checked = True
            Else
                CheckBox25.Checked = False
            End If

            ' Setting Checked to the value it already has raises no CheckedChanged event, so the
            ' controls that depend on CheckBox25 are updated by calling the handler directly. As
            ' with the tab handler, it receives Nothing as its event args.
            CheckBox25_CheckedChanged(Me, Nothing)

        End With

        ' This Show takes parameters and declares neither Overloads nor Shadows, so it hides the
        ' inherited Show by name; the form's own Show is reached through MyBase. It runs last so
        ' the window appears with every control already filled. The form opens modeless, so this
        ' returns at once.
        MyBase.Show()

    End Sub

End Class
