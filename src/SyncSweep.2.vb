' Copies the settings for a sweep across eight channels from the form's controls into a
' SyncSweepDataClass instance, then hides the form when the sweep button is pressed. Focus
' handlers clamp the numeric text boxes. They also check that on time plus off time meets a
' minimum from the device settings, and record the result in a shared failure flag that the sweep
' button reads only after it has copied the values. The on and off times are shown in either
' milliseconds or microseconds. One shared unit field controls both the display conversion and how
' the text becomes milliseconds in the data object. Each channel's list editor opens only while a
' device reports a connection.
Option Explicit On
Partial Public Class SyncSweep
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives every value read from the controls in btnsweep_Click; fields not set there, such as
    ''' CurrentChannel, SweepRunning or RangeSettings, keep whatever they held before.
    ''' </summary>
    Public mySyncSweepData As SyncSweepDataClass
    ''' <summary>
    ''' Upper bound for the TextBox13 clamp; because that upper check runs last, a value below 1
    ''' here becomes the result instead of 1.
    ''' </summary>
    Public nChannels As Integer

    Public ElbeNo As ElbeNo
    ''' <summary>
    ''' Eight editors indexed 0 to 7, one per channel, matching the zero-based indices the button
    ''' handlers pass to openListEditor.
    ''' </summary>
    Public ApsinListEditor(7) As APSINListEditor
    ''' <summary>
    ''' Set by TextBoxEx_Leave when on plus off time is too short and cleared when it is long
    ''' enough; btnsweep_Click reads it to decide whether to hide the form.
    ''' </summary>
    Private configurationFailure As Boolean
    ''' <summary>
    ''' Display unit of On_Time and Off_Time; the code handles 0 as milliseconds (labels read ms)
    ''' and Units.TimeUnits.microseconds as microseconds, and it changes only through setTimeUnits
    ''' so the text is rescaled with it.
    ''' </summary>
    Private timeUnits As Units.TimeUnits
    ''' <summary>
    ''' Source of the point_time_min setting read in TextBoxEx_Leave.
    ''' </summary>
    Private uFunc As APSINUnitFunctions

    ''' <summary>
    ''' Start and stop power inputs for channels 1 to 4 come in pairs, and the higher number is the
    ''' start, e.g. Apc_small18 is start and Apc_small17 stop for channel 1.
    ''' </summary>
    Friend WithEvents Apc_small23 As apcontrol.apc_small
    Friend WithEvents Apc_small24 As apcontrol.apc_small
    Friend WithEvents Apc_small21 As apcontrol.apc_small
    Friend WithEvents Apc_small22 As apcontrol.apc_small
    Friend WithEvents Apc_small19 As apcontrol.apc_small
    Friend WithEvents Apc_small20 As apcontrol.apc_small
    Friend WithEvents Apc_small17 As apcontrol.apc_small
    Friend WithEvents Apc_small18 As apcontrol.apc_small
    ''' <summary>
    ''' Enabled on tabs 0 and 1 and disabled on any other tab by TabControl1_IndexChange.
    ''' </summary>
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' List-mode checkboxes for channels 4 to 7; the even number of each pair is frequency and the
    ''' odd one power, e.g. CheckBox18 and CheckBox17 for channel 4.
    ''' </summary>
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Up and down indexing buttons for channels 5 to 7 (17/18, 20/21, 23/24); the lower number of
    ''' each pair selects up.
    ''' </summary>
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Copies all eight channels and the shared settings into mySyncSweepData in one pass, then
    ''' checks configurationFailure. Because the copy comes first, the data object already holds the
    ''' new values even when the error message appears and the form stays open.
    ''' </summary>
    Private Sub btnsweep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsweep.Click
        With mySyncSweepData

            ' Channel 0 uses its own control names; for channels 1 to 7 the start controls and the
            ' list-frequency checkboxes carry the higher number of each pair.
            With .Channels(0)
                .SWEEP_CHANNEL = CheckBox1.Checked
                .START_FREQ = Apc_small0.GetVal
                .STOP_FREQ = Apc_small1.GetVal
                .START_POW = apPowStar.GetVal
                .STOP_POW = Apc_small16.GetVal
                ' The delay is taken as typed in milliseconds, with no unit conversion, unlike the
                ' on and off times.
                .CHANNEL_DELAY_MS = APConv.StrToD(TextBox5.Text)
                ' Only the up and down buttons are read; when neither is checked the channel falls
                ' back to random indexing.
                If rbLsweepUp.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
                ElseIf rbLsweepDown.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN
                Else
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.RAND
                End If
                If cbFreqModeList.Checked Then
                    .LIST_SWEEP_FREQ = True
                Else
                    .LIST_SWEEP_FREQ = False
                End If
                If cbPowModeList.Checked Then
                    .LIST_SWEEP_POW = True
                Else
                    .LIST_SWEEP_POW = False
                End If
            End With

            With .Channels(1)
                .SWEEP_CHANNEL = CheckBox2.Checked
                .START_FREQ = Apc_small3.GetVal ' Channel 1
                .STOP_FREQ = Apc_small2.GetVal
                .START_POW = Apc_small18.GetVal
                .STOP_POW = Apc_small17.GetVal
                .CHANNEL_DELAY_MS = APConv.StrToD(TextBox6.Text)
                If RadioButton5.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
                ElseIf RadioButton6.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN
                Else
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.RAND
                End If
                If CheckBox12.Checked Then
                    .LIST_SWEEP_FREQ = True
                Else
                    .LIST_SWEEP_FREQ = False
                End If
                If CheckBox11.Checked Then
                    .LIST_SWEEP_POW = True
                Else
                    .LIST_SWEEP_POW = False
                End If
            End With

            With .Channels(2)
                .SWEEP_CHANNEL = CheckBox3.Checked
                .START_FREQ = Apc_small5.GetVal
                .STOP_FREQ = Apc_small4.GetVal
                .START_POW = Apc_small20.GetVal
                .STOP_POW = Apc_small19.GetVal
                .CHANNEL_DELAY_MS = APConv.StrToD(TextBox7.Text)
                If RadioButton8.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
                ElseIf RadioButton9.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN
                Else
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.RAND
                End If
                If CheckBox14.Checked Then
                    .LIST_SWEEP_FREQ = True
                Else
                    .LIST_SWEEP_FREQ = False
                End If
                If CheckBox13.Checked Then
                    .LIST_SWEEP_POW = True
                Else
                    .LIST_SWEEP_POW = False
                End If
            End With

            With .Channels(3)
                .SWEEP_CHANNEL = CheckBox4.Checked
                .START_FREQ = Apc_small7.GetVal
                .STOP_FREQ = Apc_small6.GetVal
                .START_POW = Apc_small22.GetVal
                .STOP_POW = Apc_small21.GetVal
                .CHANNEL_DELAY_MS = APConv.StrToD(TextBox8.Text)
                If RadioButton11.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
                ElseIf RadioButton12.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN
                Else
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.RAND
                End If
                If CheckBox16.Checked Then
                    .LIST_SWEEP_FREQ = True
                Else
                    .LIST_SWEEP_FREQ = False
                End If
                If CheckBox15.Checked Then
                    .LIST_SWEEP_POW = True
                Else
                    .LIST_SWEEP_POW = False
                End If
            End With

            With .Channels(4)
                .SWEEP_CHANNEL = CheckBox5.Checked
                .START_FREQ = Apc_small9.GetVal
                .STOP_FREQ = Apc_small8.GetVal
                .START_POW = Apc_small24.GetVal
                .STOP_POW = Apc_small23.GetVal
                .CHANNEL_DELAY_MS = APConv.StrToD(TextBox9.Text)
                If RadioButton14.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
                ElseIf RadioButton15.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN
                Else
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.RAND
                End If
                If CheckBox18.Checked Then
                    .LIST_SWEEP_FREQ = True
                Else
                    .LIST_SWEEP_FREQ = False
                End If
                If CheckBox17.Checked Then
                    .LIST_SWEEP_POW = True
                Else
                    .LIST_SWEEP_POW = False
                End If
            End With

            With .Channels(5)
                .SWEEP_CHANNEL = CheckBox6.Checked
                .START_FREQ = Apc_small11.GetVal
                .STOP_FREQ = Apc_small10.GetVal
                .START_POW = Apc_small26.GetVal
                .STOP_POW = Apc_small25.GetVal
                .CHANNEL_DELAY_MS = APConv.StrToD(TextBox10.Text)
                If RadioButton17.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
                ElseIf RadioButton18.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN
                Else
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.RAND
                End If
                If CheckBox20.Checked Then
                    .LIST_SWEEP_FREQ = True
                Else
                    .LIST_SWEEP_FREQ = False
                End If
                If CheckBox19.Checked Then
                    .LIST_SWEEP_POW = True
                Else
                    .LIST_SWEEP_POW = False
                End If
            End With

            With .Channels(6)
                .SWEEP_CHANNEL = CheckBox7.Checked
                .START_FREQ = Apc_small13.GetVal
                .STOP_FREQ = Apc_small12.GetVal
                .START_POW = Apc_small28.GetVal
                .STOP_POW = Apc_small27.GetVal
                .CHANNEL_DELAY_MS = APConv.StrToD(TextBox11.Text)
                If RadioButton20.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
                ElseIf RadioButton21.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN
                Else
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.RAND
                End If
                If CheckBox22.Checked Then
                    .LIST_SWEEP_FREQ = True
                Else
                    .LIST_SWEEP_FREQ = False
                End If
                If CheckBox21.Checked Then
                    .LIST_SWEEP_POW = True
                Else
                    .LIST_SWEEP_POW = False
                End If
            End With

            With .Channels(7)
                .SWEEP_CHANNEL = CheckBox8.Checked
                .START_FREQ = Apc_small15.GetVal
                .STOP_FREQ = Apc_small14.GetVal
                .START_POW = Apc_small30.GetVal
                .STOP_POW = Apc_small29.GetVal
                .CHANNEL_DELAY_MS = APConv.StrToD(TextBox12.Text)
                If RadioButton23.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
                ElseIf RadioButton24.Checked Then
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.DOWN
                Else
                    .LIST_SWEEP_INDEXING = SWEEP_INDEXING.RAND
                End If
                If CheckBox24.Checked Then
                    .LIST_SWEEP_FREQ = True
                Else
                    .LIST_SWEEP_FREQ = False
                End If
                If CheckBox23.Checked Then
                    .LIST_SWEEP_POW = True
                Else
                    .LIST_SWEEP_POW = False
                End If
            End With

            ' CInt rounds the parsed value to the nearest integer, with halves going to the even
            ' number, so 2.5 becomes 2; the LostFocus handler keeps this text at 2 or more.
            .Points = CInt(APConv.StrToD(TextBox1.Text))
            ' The text is in the displayed unit, so microseconds are divided by 1000, e.g. 250 µs
            ' gives 0.25 ms. For any other unit value neither branch runs and the previous
            ' OnTimeMs and OffTimeMs remain.
            If timeUnits = 0 Then
                .OnTimeMs = APConv.StrToD(On_Time.Text) : .OffTimeMs = APConv.StrToD(Off_Time.Text)
            ElseIf timeUnits = Units.TimeUnits.microseconds Then
                .OnTimeMs = APConv.StrToD(On_Time.Text) / 1000 : .OffTimeMs = APConv.StrToD(Off_Time.Text) / 1000
            End If
            .TriggerDelayMs = APConv.StrToD(TextBox4.Text)
            ' When neither of the first two buttons is checked, blanking falls back to NONE.
            If RadioButton1.Checked = True Then
                .RfBlanking = RF_BLANKING.COMMON
            ElseIf RadioButton2.Checked = True Then
                .RfBlanking = RF_BLANKING.INDIVIDUAL
            Else
                .RfBlanking = RF_BLANKING.NONE
            End If
            .SweepModeLin = rblinear.Checked
            .AlcHold = rbAlcHold_SweFreq.Checked
            .SweepRandom = FrSwRand.Checked
            ' The count is read even while FrSwInf has disabled its box; InfiniteRepetitions
            ' carries the infinite choice separately.
            .Repetitions = CInt(APConv.StrToD(FrSwRep.Text))
            .InfiniteRepetitions = FrSwInf.Checked
            .TriggerBlanking = CheckBox10.Checked
            ' Tab 0 gives a frequency sweep, tab 1 a power sweep and any other tab a list sweep,
            ' the same split TabControl1_IndexChange uses to enable the group boxes.
            If TabControl1.SelectedIndex = 0 Then
                .SweepMode = SWEEP_MODE.FREQ
            ElseIf TabControl1.SelectedIndex = 1 Then
                .SweepMode = SWEEP_MODE.POW
            Else
                .SweepMode = SWEEP_MODE.LIST
            End If

            ' Functional Output
            .FuncOutValid = CheckBox25.Checked

        End With
        ' In this class the flag is set only by the on/off time check, so no other field can stop
        ' the form from hiding here.
        If configurationFailure = True Then
            MsgBox(LanguageHelper.getStringInCurrentLanguage("One or more fields require modification"))
            Return   ' Don't process this sweep!
        End If
        ' Hide leaves the form object and mySyncSweepData in place, so they can be read and the
        ' form shown again.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Scale turns the displayed unit into seconds (ms divided by 1e3, µs by 1e6), and the sum is
    ''' compared with point_time_min on that scale; the message shows the minimum times 1e6.
    ''' Example: 400 µs on plus 500 µs off gives 0.0009, which fails a minimum of 0.001 and turns
    ''' both boxes red.
    ''' </summary>
    Private Sub TextBoxEx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles On_Time.Leave, Off_Time.Leave
        ' If timeUnits matches neither unit, the sum is compared unscaled.
        Dim Scale As Double = 1.0
        If timeUnits = 0 Then
            Scale = 1.0e+3
        ElseIf timeUnits = Units.TimeUnits.microseconds Then
            Scale = 1.0e+6
        End If
        Dim pointTimeMin As Double = APConv.StrToD(uFunc.attrVal(SettingsCategory.sweep_settings, "point_time_min"))
        Dim sweepPointOffTimeMs As Double = (APConv.StrToD(On_Time.Text) + APConv.StrToD(Off_Time.Text)) / Scale
        ' Each check overwrites configurationFailure, so correcting either box and leaving it
        ' clears the flag and the red colour for both boxes.
        If (sweepPointOffTimeMs < pointTimeMin) Then
            MsgBox(CStr(LanguageHelper.getStringInCurrentLanguage("The sum of on + off time must be equal to or greater than") + " " + CStr(pointTimeMin * 1.0e+6)), , LanguageHelper.getStringInCurrentLanguage("Configuration Error"))
            On_Time.BackColor = Color.Red : Off_Time.BackColor = Color.Red : configurationFailure = True
        Else
            On_Time.BackColor = Color.White : Off_Time.BackColor = Color.White : configurationFailure = False
        End If
    End Sub

    ''' <summary>
    ''' The repetition count does not apply while infinite repetition is chosen, so its box is
    ''' disabled while its text stays as it was.
    ''' </summary>
    Private Sub FrSwInf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrSwInf.CheckedChanged
        If FrSwInf.Checked Then
            FrSwRep.Enabled = False
        Else
            FrSwRep.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking CheckBox9 locks TextBox13, whose value is otherwise clamped to 1..nChannels when it
    ''' loses focus.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        If (CheckBox9.Checked) Then
            TextBox13.Enabled = False
        Else
            TextBox13.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sweep mode options apply only to the frequency tab, and GroupBox44 applies to the frequency
    ''' and power tabs; any later tab disables both.
    ''' </summary>
    Private Sub TabControl1_IndexChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            gbsweepmode.Enabled = True
            GroupBox44.Enabled = True
        ElseIf TabControl1.SelectedIndex = 1 Then
            gbsweepmode.Enabled = False
            GroupBox44.Enabled = True
        Else
            gbsweepmode.Enabled = False
            GroupBox44.Enabled = False
        End If
    End Sub

    Private Sub btnListEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListEditor.Click
        openListEditor(0)
    End Sub

    ''' <summary>
    ''' Takes a zero-based channel index and shows that channel's editor modally, blocking until it
    ''' closes, but only if the device reports a connection; otherwise it shows the connection error
    ''' and returns.
    ''' </summary>
    Private Sub openListEditor(ByVal channel As Integer)
        If ElbeNo.apc.connected() Then
            ApsinListEditor(channel).ShowDialog()
        Else
            connectionerror()
        End If
    End Sub
    ''' <summary>
    ''' Public, so other code can show the same localized connection error.
    ''' </summary>
    Public Sub connectionerror()
        MsgBox(LanguageHelper.getStringInCurrentLanguage("No device connected."), MsgBoxStyle.Critical, LanguageHelper.getStringInCurrentLanguage("Connection Error"))
    End Sub

    ''' <summary>
    ''' Button1, 3, 5, 7, 9, 11 and 13 open the editors for channels 1 to 7 in that order, while
    ''' btnListEditor opens channel 0.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        openListEditor(1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        openListEditor(2)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        openListEditor(3)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        openListEditor(4)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        openListEditor(5)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        openListEditor(6)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        openListEditor(7)
    End Sub

#Region "LostFocus Functions"
    ''' <summary>
    ''' Runs on LostFocus despite its name; rewrites the text as an integer of at least 2, so 0 or 1
    ''' become 2, matching the default of two points.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Dim Temp As Integer = APConv.StrToI32(TextBox1.Text)
        If Temp < 2 Then Temp = 2
        TextBox1.Text = Temp.ToString
    End Sub
    ''' <summary>
    ''' Trigger delay may not be negative; it is written back with ToString, while the time boxes
    ''' below use APConv.ToStr.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        Dim Temp As Double = APConv.StrToD(TextBox4.Text)
        If Temp < 0 Then Temp = 0
        TextBox4.Text = Temp.ToString
    End Sub
    ''' <summary>
    ''' Negative on time becomes 0; the check on the sum of both times is in TextBoxEx_Leave.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles On_Time.LostFocus
        Dim Temp As Double = APConv.StrToD(On_Time.Text)
        If Temp < 0 Then Temp = 0
        On_Time.Text = APConv.ToStr(Temp)
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Off_Time.LostFocus
        Dim Temp As Double = APConv.StrToD(Off_Time.Text)
        If Temp < 0 Then Temp = 0
        Off_Time.Text = APConv.ToStr(Temp)
    End Sub
    ''' <summary>
    ''' At least one repetition; 0 or a negative entry becomes 1, matching the data default.
    ''' </summary>
    Private Sub FrSwRep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrSwRep.LostFocus
        Dim Temp As Integer = APConv.StrToI32(FrSwRep.Text)
        If Temp < 1 Then Temp = 1 '1, 2, 3, ... #
        FrSwRep.Text = Temp.ToString
    End Sub
    ''' <summary>
    ''' Clamps to the range 1..nChannels. With nChannels of 4, an entry of 9 becomes 4 and -3
    ''' becomes 1.
    ''' </summary>
    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.LostFocus
        Dim Temp As Integer = APConv.StrToI32(TextBox13.Text)
        If Temp < 1 Then Temp = 1 '1, 2, 3, ... #
        If Temp > nChannels Then Temp = nChannels '1, 2, 3, ... #
        TextBox13.Text = Temp.ToString
    End Sub
#End Region
    ''' <summary>
    ''' GroupBox78 follows CheckBox25, which also sets FuncOutValid when the sweep button is
    ''' pressed.
    ''' </summary>
    Private Sub CheckBox25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox25.CheckedChanged
        If CheckBox25.Checked Then
            GroupBox78.Enabled = True
        Else
            GroupBox78.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Does nothing if the unit is unchanged. Otherwise it rescales both texts so the durations
    ''' stay the same and relabels both unit labels, e.g. 1.5 ms becomes 1500 µs and back; switching
    ''' to any non-zero unit multiplies by 1000.
    ''' </summary>
    Private Sub setTimeUnits(ByVal tUnits As Units.TimeUnits)
        If (tUnits <> timeUnits) Then
            timeUnits = tUnits
            If (timeUnits = 0) Then
                On_Time.Text = APConv.ToStr(APConv.StrToD(On_Time.Text) / 1000.0)
                Off_Time.Text = APConv.ToStr(APConv.StrToD(Off_Time.Text) / 1000.0)
                off_time_units.Text = CStr(LanguageHelper.getStringInCurrentLanguage("ms"))
                on_time_units.Text = CStr(LanguageHelper.getStringInCurrentLanguage("ms"))
            Else
                On_Time.Text = APConv.ToStr(APConv.StrToD(On_Time.Text) * 1000.0)
                Off_Time.Text = APConv.ToStr(APConv.StrToD(Off_Time.Text) * 1000.0)
                off_time_units.Text = CStr(LanguageHelper.getStringInCurrentLanguage("μs"))
                on_time_units.Text = CStr(LanguageHelper.getStringInCurrentLanguage("μs"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clicking either unit label toggles between the two units; any other timeUnits value is left
    ''' as it is.
    ''' </summary>
    Private Sub On_time_units_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles on_time_units.Click
        If (timeUnits = 0) Then
            setTimeUnits(Units.TimeUnits.microseconds)
        ElseIf (timeUnits = Units.TimeUnits.microseconds) Then
            setTimeUnits(Units.TimeUnits.milliseconds)
        End If
    End Sub
    Private Sub Off_time_units_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles off_time_units.Click
        If (timeUnits = 0) Then
            setTimeUnits(Units.TimeUnits.microseconds)
        ElseIf (timeUnits = Units.TimeUnits.microseconds) Then
            setTimeUnits(Units.TimeUnits.milliseconds)
        End If
    End Sub

    ''' <summary>
    ''' Visible is resolved at run time through late binding, so an object without such a member
    ''' fails only when this is called.
    ''' </summary>
    Public Sub SetControlVisibility(ByRef obj As Object, ByVal visible As Boolean)
        obj.Visible = visible
    End Sub
End Class


''' <summary>
''' Plain container for the sweep settings filled in by SyncSweep; the constructor's defaults match
''' the form's clamps, such as two points and one repetition.
''' </summary>
Public Class SyncSweepDataClass
    ''' <summary>
    ''' Eight channel entries indexed 0 to 7; the loops in the constructor and in
    ''' getFirstSelectedChannel assume this size.
    ''' </summary>
    Public Channels(7) As CHANNEL_SWEEP_DATA
    Public Points As Integer
    Public TriggerDelayMs As Double
    Public OnTimeMs As Double
    Public OffTimeMs As Double
    Public RfBlanking As RF_BLANKING
    Public TriggerBlanking As Boolean
    Public SweepModeLin As Boolean
    Public SweepRandom As Boolean
    Public Repetitions As Integer
    Public InfiniteRepetitions As Boolean
    Public AlcHold As Boolean
    ''' <summary>
    ''' Zero-based channel index moved by initCurrentChannel and incrementCurrentChannel, whereas
    ''' getFirstSelectedChannel returns a one-based number.
    ''' </summary>
    Public CurrentChannel As Integer
    Public ValidOut As Integer
    Public SweepMode As SWEEP_MODE
    Public RangeSettings As APSINsettings.DEVICE_SETTINGS
    Public SweepRunning As Boolean
    Public InitContOn As Boolean
    Public FuncOutValid As Boolean
    ''' <summary>
    ''' Starts True through its initializer; the constructor does not change it.
    ''' </summary>
    Public SettingsUpdate As Boolean = True
    Public Sub New()
        Dim i As Integer
        For i = 0 To 7
            Channels(i).START_FREQ = 0
            Channels(i).STOP_FREQ = 0
            Channels(i).START_POW = 0
            Channels(i).STOP_POW = 0
            Channels(i).CHANNEL_DELAY_MS = 0
            Channels(i).SWEEP_CHANNEL = False
            Channels(i).LIST_SWEEP_FREQ = False
            Channels(i).LIST_SWEEP_POW = False
            Channels(i).LIST_SWEEP_INDEXING = SWEEP_INDEXING.UP
        Next
        ' Two points is the smallest value the form's Points box accepts.
        Points = 2
        TriggerDelayMs = 0
        ' On and off times default to 1000 ms each, well above a typical point minimum in either
        ' unit.
        OnTimeMs = 1_000
        OffTimeMs = 1_000
        RfBlanking = RF_BLANKING.NONE
        SweepModeLin = True
        SweepRandom = False
        Repetitions = 1
        InfiniteRepetitions = False
        AlcHold = False
        CurrentChannel = 0
        ValidOut = 1
        TriggerBlanking = True
        SweepMode = SWEEP_MODE.FREQ
        SweepRunning = False
        InitContOn = False
        FuncOutValid = False
    End Sub

    ''' <summary>
    ''' Scans the channels in order and returns the one-based number of the first channel marked for
    ''' sweeping, e.g. 3 when only index 2 is marked. With no channel marked it returns 1, the same
    ''' result as when index 0 is marked.
    ''' </summary>
    Public Function getFirstSelectedChannel() As Integer
        Dim FirstChannel As Integer = 1
        For i As Integer = 0 To 7
            If Channels(i).SWEEP_CHANNEL Then
                FirstChannel = i + 1
                Exit For
            End If
        Next
        Return FirstChannel
    End Function

    Public Sub initCurrentChannel()
        CurrentChannel = 0
    End Sub

    ''' <summary>
    ''' Stops at 7, so extra calls after the last channel leave it at 7 rather than wrapping to 0.
    ''' </summary>
    Public Sub incrementCurrentChannel()
        If CurrentChannel < 7 Then CurrentChannel += 1
    End Sub

    ''' <summary>
    ''' These three members only set and read SettingsUpdate; other code decides what a pending
    ''' update means.
    ''' </summary>
    Public Sub setSettingsUpdateOn()
        SettingsUpdate = True
    End Sub
    Public Sub setSettingsUpdateOff()
        SettingsUpdate = False
    End Sub
    Public Function doSettingsUpdate() As Boolean
        Return SettingsUpdate
    End Function
End Class
