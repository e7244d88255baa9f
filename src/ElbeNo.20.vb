' Connects the form's controls to an instrument. Settings go out as SCPI text through apsin_puts,
' and queries are queued on apc.AJob with a callback that receives the reply. DME pulse timings
' are typed in microseconds and sent in seconds. Each value change queues *OPC?, whose callback
' reads all four timings back into the controls. The pulse-pair delay list box is the working copy
' of the device's delay list, and every edit resends the whole list. Events raised by apsinpoll
' refresh the LFO, reference output and trigger polarity controls.
Imports NationalInstruments.VisaNS

Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form


#Region "Pulse DME"
    Private Sub input_pulse_width_ValueChanged() Handles input_pulse_width.ValueChanged
        ' The control value is divided by 1,000,000, so 3.5 in the box is sent as 3.5E-06. The
        ' comparison with last_set_dme_pulse_width skips sending when the value equals the last
        ' one sent.
        Dim val = input_pulse_width.GetVal() / 1000000
        If Not (val = last_set_dme_pulse_width) Then
            Dim command As String = "SOUR" & selectedChannel.ToString() & ":DME:PWIDth " + val.ToString
            apsin_puts(command)
            ' *OPC? is queued behind the setting, and opc_callback then reads back every pulse
            ' parameter.
            apc.AJob(New APQUERY("*OPC?", AddressOf opc_callback))
            ' Stored in seconds, the same unit the readback callbacks compare against.
            last_set_dme_pulse_width = val
        End If
    End Sub

    Private Sub input_pulse_rise_time_ValueChanged() Handles input_pulse_rise_time.ValueChanged
        ' Same pattern as pulse width: microseconds to seconds, sent only when the value differs
        ' from the last one sent, then a readback through *OPC?.
        Dim val = input_pulse_rise_time.GetVal() / 1000000
        If Not (val = last_set_dme_pulse_rise_time) Then
            apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:PRISe " + val.ToString)
            apc.AJob(New APQUERY("*OPC?", AddressOf opc_callback))
            last_set_dme_pulse_rise_time = val
        End If
    End Sub

    Private Sub input_pulse_fall_time_ValueChanged() Handles input_pulse_fall_time.ValueChanged
        Dim val = input_pulse_fall_time.GetVal() / 1000000
        If Not (val = last_set_dme_pulse_fall_time) Then
            apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:PFALl " + val.ToString)
            apc.AJob(New APQUERY("*OPC?", AddressOf opc_callback))
            last_set_dme_pulse_fall_time = val
        End If
    End Sub

    Private Sub input_pulse_pair_spacing_ValueChanged() Handles input_pulse_pair_spacing.ValueChanged
        Dim val
        ' Same microsecond-to-second conversion and change check as the other pulse timings.
        val = input_pulse_pair_spacing.GetVal() / 1000000
        If Not (val = last_set_dme_pulse_pair_spacing) Then
            apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:PSPAcing " + val.ToString)
            apc.AJob(New APQUERY("*OPC?", AddressOf opc_callback))
            last_set_dme_pulse_pair_spacing = val
        End If
    End Sub
    Private Sub rb_dme_filter_linear_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dme_filter_linear.CheckedChanged
        ' Sends the LIN filter type for the selected channel. The handler runs on every
        ' CheckedChanged of this button.
        apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:FILTer LIN")
    End Sub

    Private Sub rb_dme_filter_gauss_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dme_filter_gauss.CheckedChanged
        apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:FILTer GAUSS")
    End Sub

    Private Sub rb_dme_filter_cos_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dme_filter_cos.CheckedChanged
        apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:FILTer COS")
    End Sub

    Private Sub rb_dme_filter_cos2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dme_filter_cos2.CheckedChanged
        apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:FILTer COS2")
    End Sub
    ''' <summary>
    ''' Maps a queried filter name onto its radio button. Setting Checked raises that button's
    ''' CheckedChanged handler, which sends the filter command back to the device. A reply other
    ''' than the four known names leaves the selection unchanged.
    ''' </summary>
    Private Sub dme_filter_mode_callback(result As ViStatus, rcvStr As String)
        If result = 0 Then
            If rcvStr = "LIN" Then
                rb_dme_filter_linear.Checked = True
            ElseIf rcvStr = "GAUSS" Then
                rb_dme_filter_gauss.Checked = True
            ElseIf rcvStr = "COS" Then
                rb_dme_filter_cos.Checked = True
            ElseIf rcvStr = "COS2" Then
                rb_dme_filter_cos2.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The reply is a comma-separated list of delays in seconds. Each one is scaled to microseconds
    ''' and appended, so "1E-05,2E-05" adds "10" and "20". Existing items are not cleared first.
    ''' Double.Parse throws if any field is not numeric.
    ''' </summary>
    Private Sub dme_delay_list_callback(result As ViStatus, rcvStr As String)
        If result = 0 Then
            Dim rcvAry() As String = rcvStr.Split(",")
            Dim dme_delay_secs As Double = 0
            For Each dme_delay As String In rcvAry
                dme_delay_secs = Double.Parse(dme_delay)
                dme_delay_secs *= 1000000
                lbx_dme_pulse_pair_delays.Items.Add(dme_delay_secs.ToString)
            Next
        End If
    End Sub

    Private Sub btn_dme_state_Click(sender As Object, e As EventArgs) Handles btn_dme_state.Click
        ' The button toggles by asking for the current state first. dme_state_switching_callback
        ' then sends the opposite state.
        apc.AJob(New APQUERY("SOUR" & selectedChannel.ToString() & ":DME:STAT?", AddressOf dme_state_switching_callback))
    End Sub
    ''' <summary>
    ''' A reply of "1" switches DME off and a reply of "0" switches it on. The button colour and
    ''' text follow the state just sent. Any other reply changes nothing.
    ''' </summary>
    Private Sub dme_state_switching_callback(result As ViStatus, rcvStr As String)
        If result = 0 Then
            If rcvStr = "1" Then
                apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:STAT 0")
                btn_dme_state.BackColor = Color.OrangeRed
                btn_dme_state.Text = "OFF"
            ElseIf rcvStr = "0" Then
                apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:STAT 1")
                btn_dme_state.BackColor = Color.LawnGreen
                btn_dme_state.Text = "ON"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only updates the display and sends nothing. Any successful reply other than "1" is shown as
    ''' OFF.
    ''' </summary>
    Private Sub test_dme_state_callback(result As ViStatus, rcvStr As String)
        If result = 0 Then
            If rcvStr = "1" Then
                btn_dme_state.BackColor = Color.LawnGreen
                btn_dme_state.Text = "ON"
            Else
                btn_dme_state.BackColor = Color.OrangeRed
                btn_dme_state.Text = "OFF"
            End If
        End If
    End Sub

    Private Sub btn_dme_rf_state_Click(sender As Object, e As EventArgs) Handles btn_dme_rf_state.Click
        rfonoff()
    End Sub
    ''' <summary>
    ''' The four readback queries are queued only if *OPC? succeeded. Each reply goes to its own
    ''' callback.
    ''' </summary>
    Private Sub opc_callback(result As ViStatus, rcvStr As String)
        If result = 0 Then
            apc.AJob(New APQUERY("SOUR" & selectedChannel.ToString() & ":DME:PWIDth?", AddressOf dme_pulse_width_callback))
            apc.AJob(New APQUERY("SOUR" & selectedChannel.ToString() & ":DME:PRISe?", AddressOf dme_pulse_rise_callback))
            apc.AJob(New APQUERY("SOUR" & selectedChannel.ToString() & ":DME:PFALl?", AddressOf dme_pulse_fall_callback))
            apc.AJob(New APQUERY("SOUR" & selectedChannel.ToString() & ":DME:PSPAcing?", AddressOf dme_pulse_spacing_callback))
        End If
    End Sub


    Private Sub dme_pulse_width_callback(result As ViStatus, rcvStr As String)
        If result = 0 Then
            ' Both sides are in seconds. The control is updated only when the device holds a value
            ' other than the last one sent, for example after the device adjusted the request. The
            ' value is scaled back to microseconds for display.
            If Not (Double.Parse(rcvStr) = last_set_dme_pulse_width) Then
                input_pulse_width.SetVal(Double.Parse(rcvStr) * 1000000, False)
            End If
        End If
    End Sub
    Private Sub dme_pulse_rise_callback(result As ViStatus, rcvStr As String)
        If result = 0 Then
            If Not (Double.Parse(rcvStr) = last_set_dme_pulse_rise_time) Then
                input_pulse_rise_time.SetVal(Double.Parse(rcvStr) * 1000000, False)
            End If
        End If
    End Sub

    Private Sub dme_pulse_fall_callback(result As ViStatus, rcvStr As String)
        If result = 0 Then
            If Not (Double.Parse(rcvStr) = last_set_dme_pulse_fall_time) Then
                input_pulse_fall_time.SetVal(Double.Parse(rcvStr) * 1000000, False)
            End If
        End If
    End Sub

    Private Sub dme_pulse_spacing_callback(result As ViStatus, rcvStr As String)
        If result = 0 Then
            If Not (Double.Parse(rcvStr) = last_set_dme_pulse_pair_spacing) Then
                input_pulse_pair_spacing.SetVal(Double.Parse(rcvStr) * 1000000, False)
            End If
        End If

    End Sub

    Private Sub btn_dme_add_delay_entry_Click(sender As Object, e As EventArgs) Handles btn_dme_add_delay_entry.Click
        ' The list is capped at 8 entries. The value is added in microseconds, the list's display
        ' unit.
        If lbx_dme_pulse_pair_delays.Items.Count < 8 Then
            lbx_dme_pulse_pair_delays.Items.Add(input_delay_between_pulse_pairs.GetVal.ToString)
            update_dme_pulse_pair_delays()
        End If
    End Sub

    Private Sub btn_dme_remove_selected_delay_entry_Click(sender As Object, e As EventArgs) Handles btn_dme_remove_selected_delay_entry.Click
        ' At least one entry is always kept, and removal needs exactly one selected item.
        If lbx_dme_pulse_pair_delays.Items.Count() > 1 Then
            If lbx_dme_pulse_pair_delays.SelectedItems.Count = 1 Then
                lbx_dme_pulse_pair_delays.Items.RemoveAt(lbx_dme_pulse_pair_delays.SelectedIndex)
                update_dme_pulse_pair_delays()
            End If
        End If
    End Sub

    Private Sub btn_dme_move_delay_entry_up_Click(sender As Object, e As EventArgs) Handles btn_dme_move_delay_entry_up.Click
        If (lbx_dme_pulse_pair_delays.SelectedItems.Count = 1) Then
            Dim selecteditem_value = lbx_dme_pulse_pair_delays.SelectedItem
            Dim selected_item_index As UInteger = lbx_dme_pulse_pair_delays.SelectedIndex
            ' The item is removed, reinserted one position earlier and reselected. The full list
            ' is then resent.
            lbx_dme_pulse_pair_delays.Items.RemoveAt(selected_item_index)
            Dim new_selected_index As UInteger = Math.Max((selected_item_index - 1), 0)
            lbx_dme_pulse_pair_delays.Items.Insert(new_selected_index, selecteditem_value)
            lbx_dme_pulse_pair_delays.SelectedIndex = new_selected_index
            update_dme_pulse_pair_delays()
        End If
    End Sub

    Private Sub btn_dme_move_delay_entry_down_Click(sender As Object, e As EventArgs) Handles btn_dme_move_delay_entry_down.Click
        If (lbx_dme_pulse_pair_delays.SelectedItems.Count = 1) Then
            Dim selecteditem_value = lbx_dme_pulse_pair_delays.SelectedItem
            Dim selected_item_index As UInteger = lbx_dme_pulse_pair_delays.SelectedIndex
            ' The count is taken before removal, so the upper bound is the original last index.
            ' With 3 items and index 2 selected, Min(3, 2) = 2 and the item stays last.
            Dim lbx_count As UInteger = lbx_dme_pulse_pair_delays.Items.Count
            lbx_dme_pulse_pair_delays.Items.RemoveAt(selected_item_index)
            Dim new_selected_index As UInteger = Math.Min((selected_item_index + 1), (lbx_count - 1))
            lbx_dme_pulse_pair_delays.Items.Insert(new_selected_index, selecteditem_value)
            lbx_dme_pulse_pair_delays.SelectedIndex = new_selected_index
            update_dme_pulse_pair_delays()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the device's delay list from the list box. Each item is converted from microseconds
    ''' to seconds and joined with commas, and the trailing comma is trimmed. Items "10" and "20"
    ''' become "1E-05,2E-05".
    ''' </summary>
    Private Sub update_dme_pulse_pair_delays()
        Dim new_delay_pair_array As New System.Text.StringBuilder
        Dim new_delay As Double = 0.0
        For Each per_delay_entry As Object In lbx_dme_pulse_pair_delays.Items
            new_delay = (Double.Parse(per_delay_entry.ToString) / 1000000)
            new_delay_pair_array.Append(new_delay.ToString + ",")
        Next
        Dim new_delay_string As String = new_delay_pair_array.ToString
        new_delay_string = new_delay_string.Trim(",")
        apsin_puts("SOUR" & selectedChannel.ToString() & ":DME:DEL " + new_delay_string)
    End Sub
#End Region

#Region "Clock"
    Private Sub rb_clock_in_CheckedChanged_1(sender As Object, e As EventArgs) Handles cb_clock_in.CheckedChanged
        ' Only the checked transition sends a command. Unchecking sends nothing.
        If (cb_clock_in.Checked = True) Then
            apsin_puts("SOUR" & selectedChannel.ToString() & ":ROSC:SOUR CIN")
        End If
    End Sub

    Private Sub rb_clock_out_enable_CheckedChanged(sender As Object, e As EventArgs) Handles rb_clock_out_enable.CheckedChanged
        ' As with the clock input, only the button becoming checked sends the command.
        If (rb_clock_out_enable.Checked = True) Then
            apsin_puts("SOUR" & selectedChannel.ToString() & ":ROSC:COUT ON")
        End If
    End Sub

    Private Sub rb_clock_out_disable_CheckedChanged(sender As Object, e As EventArgs) Handles rb_clock_out_disable.CheckedChanged
        If (rb_clock_out_disable.Checked = True) Then
            apsin_puts("SOUR" & selectedChannel.ToString() & ":ROSC:COUT OFF")
        End If
    End Sub
#End Region

#Region "Polling GUI Updates"
    Private Sub lfo_freq_changed(val As Double) Handles apsinpoll.lfo_freq_changed
        ' Passing False as the second argument, as the pulse readback callbacks also do.
        apLfoFreq.SetVal(val, False)
    End Sub
    Private Sub handle_ref_out_max_changed(val As Double) Handles apsinpoll.ref_out_max_changed
        ' The 1 GHz reference option is enabled only when the polled maximum is at least
        ' 1,000,000,000.
        rbRefOutp1GHz.Enabled = (val >= 1000000000)
    End Sub
    Private Sub handle_ref_out_min_changed(val As Double) Handles apsinpoll.ref_out_min_changed
        ' The option is enabled only when the polled minimum is at most 10,000,000.
        rbRefOutp10.Enabled = (val <= 10000000)
    End Sub
    Private Sub handle_var_ref_outp_changed(val As Double) Handles apsinpoll.var_ref_out_changed
        apfref2.SetVal(val, False)
    End Sub
#End Region


    Private Sub FrSwPo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Backspace (code 8) always passes. Any other key outside the digit codes 48–57 is marked
        ' handled, so it is not entered.
        If Not (Asc(e.KeyChar) = 8) Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub DisableUpdateCheckingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisableUpdateCheckingToolStripMenuItem.Click
        ' Reads the stored settings, writes the menu item's checked state under "tool" /
        ' "disable_firmware_update_checking", and saves them back.
        Dim serial_data As guiSettingsSerial = SerializationHelper.getSerialData(my_application_path)
        SerializationHelper.writeToFile(serial_data, "tool", "disable_firmware_update_checking", DisableUpdateCheckingToolStripMenuItem.Checked)
        SerializationHelper.setSerialData(serial_data, my_application_path)
    End Sub

    Private Sub cbIgnoreDeviceConfig_CheckedChanged(sender As Object, e As EventArgs) Handles cbIgnoreDeviceConfig.CheckedChanged

    End Sub

    Private Sub tbctrl_Click(sender As Object, e As EventArgs) Handles tbctrl.Click

    End Sub

    Private Sub trigger_polarity_update(state As String) Handles apsinpoll.trig_outp_polarity_changed
        ' Reflects the polled polarity onto the radio buttons. Strings other than NORM and INV are
        ' ignored.
        If (state = "NORM") Then
            trigger_outp_polarity_normal.Checked = True
        ElseIf (state = "INV") Then
            trigger_outp_polarity_inverted.Checked = True
        End If
    End Sub
    Private Sub trigger_outp_polarity_normal_Click(sender As Object, e As EventArgs) Handles trigger_outp_polarity_normal.Click
        ' Bound to Click rather than CheckedChanged, so setting Checked from
        ' trigger_polarity_update does not send the command back to the device.
        apsin_puts("TRIG:OUTP:POL NORM")
    End Sub
    Private Sub trigger_outp_polarity_inverted_CheckedChanged(sender As Object, e As EventArgs) Handles trigger_outp_polarity_inverted.Click
        ' Also bound to Click despite its name, for the same reason as the normal-polarity
        ' handler.
        apsin_puts("TRIG:OUTP:POL INV")
    End Sub

End Class
