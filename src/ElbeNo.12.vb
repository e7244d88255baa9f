' Handlers for the instrument's replies to queries, plus the form's close, shortcut-key and
' updater helpers. Each handler receives a status and a reply string. Most act only when the
' status reports no error: they parse the reply with APConv and push it into a control value, a
' radio-button group, or the shared range_settings limits. Some handlers share state. pmSensMax
' and pmDevMax both feed the limits of the single apPmSensDev control, and the status handlers
' keep each on/off button paired with setSLM or clearSLM. The key handler also persists the debug
' mode under "lastTab", and lookForDebugMode reads it back.
Option Strict Off

Imports APSIN_API.APCONV
Imports APSIN_API.APSIN_CONSTANTS
Imports APSIN_API.DEVICE_COMMANDS
Imports APSIN_API.LANG_ENUM
Imports ApuFlyUi.HelperModule
Imports ApuFlyUi.LanguageItems
Imports System.Drawing.Color
Imports System.Windows.Forms.ComboBox
Imports apcontrol.APC_CONSTANTS
Imports System.Net


Partial Public Class ElbeNo
  Inherits System.Windows.Forms.Form


#Region "src callbacks"
  ' callback function for "external pm"
  Private Sub pmsourcb(result As ViStatus, rcvstr As String)
    ' A reply of exactly "EXT" selects external modulation, and any other reply, including an
    ' empty one, selects internal. The modulation mode is registered with setSLM only while
    ' btnPmStat is on.
    If result = ViStatus.VI_ERR_NONE Then
      If rcvstr = "EXT" Then
        rbPmExt.Checked = True
        rbPmInt.Checked = False
        If isBtnOn(btnPmStat) Then setSLM(SLMEnum.PM_EXT)
      Else
        rbPmExt.Checked = False
        rbPmInt.Checked = True
        If isBtnOn(btnPmStat) Then setSLM(SLMEnum.PM_INT)
      End If
      ' The change handler is called directly because setting Checked to the value it already has
      ' raises no CheckedChanged event, so dependent controls would otherwise not refresh.
      rbPmInt_CheckedChanged(Nothing, Nothing)
    End If
  End Sub

  ' callback function for "internal pm frequency"
  Private Sub pmintfreqcb(result As ViStatus, rcvstr As String)
    ' The parsed reply is applied without looking at result.
    pmFreq.SetVal(APConv.StrToD(rcvstr), True)
  End Sub

  ''' <summary>
  ''' An empty reply or an error falls back to pmSensRange(). The limit reaches apPmSensDev only
  ''' while external modulation is checked, because the same control also carries the deviation
  ''' limit written by pmDevMaxCb.
  ''' </summary>
  Private Sub pmSensMaxCb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      If rcvstr <> "" Then
        pmSensMax = APConv.StrToD(rcvstr)
      Else
        pmSensMax = pmSensRange()
      End If
    Else
      pmSensMax = pmSensRange()
    End If
    If rbPmExt.Checked Then
      apPmSensDev.MaxVal = pmSensMax
    End If
  End Sub

  Private Sub pmDevMaxCb(result As ViStatus, rcvstr As String)
    Dim slDigits As Double = 0.0
    If result = ViStatus.VI_ERR_NONE Then
      If rcvstr <> "" Then
        pmDevMax = APConv.StrToD(rcvstr)
      Else
        pmDevMax = pmDevRange()
      End If
    Else
      pmDevMax = pmDevRange()
    End If
    ' Integer digits come from the maximum. 2000 gives floor(3.301) + 1 = 4, and 0.05 gives
    ' floor(-1.301) + 1 = -1, which Math.Abs turns into 1. A maximum of zero or below leaves 0
    ' digits.
    If pmDevMax > 0 Then slDigits = Math.Floor(Math.Log10(pmDevMax)) + 1
    apPmSensDev.DigitsInt = Math.Abs(slDigits)
    apPmSensDev.MaxVal = pmDevMax
  End Sub

  Private Sub pmDevMinCb(result As ViStatus, rcvstr As String)
    ' The minimum changes only on a successful, non-empty reply; otherwise the previous MinVal
    ' stays.
    If result = ViStatus.VI_ERR_NONE Then
      If rcvstr <> "" Then
        apPmSensDev.MinVal = APConv.StrToD(rcvstr)
      End If
    End If
  End Sub

  Private Sub pmfreqmaxcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      If rcvstr <> "" Then
        ' Integer digits are floor(log10(max)) + 1, so a maximum of 50000 gives floor(4.699) + 1 = 5.
        Dim slDigits As Double = Math.Floor(Math.Log10(APConv.StrToD(rcvstr))) + 1
        ' Option Strict Off lets the Double digit count be assigned here without an explicit
        ' conversion.
        pmFreq.DigitsInt = slDigits
        pmFreq.MaxVal = APConv.StrToD(rcvstr)
      End If
    End If
  End Sub

  Private Sub pmfreqmincb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      If rcvstr <> "" Then
        Dim PM_FRQ_Min As Double = APConv.StrToD(rcvstr)
        ' Fraction digits come from the fractional part of the minimum. 0.1 gives |log10(0.1)| = 1
        ' digit and 0.01 gives 2, while a whole-number minimum has fraction 0 and so 0 digits.
        Dim slDigits As Double = PM_FRQ_Min - Math.Floor(PM_FRQ_Min)
        If slDigits <> 0 Then slDigits = Math.Abs(Math.Log10(slDigits))
        pmFreq.DigitsFrac = slDigits
        pmFreq.MinVal = APConv.StrToD(rcvstr)
      End If
    End If
  End Sub

  Private Sub pmsenscb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_SUCCESS Then
      setPmSensValue_GUI(APConv.StrToD(rcvstr))
    End If
  End Sub

  Private Sub pmshapcb(result As ViStatus, rcvstr As String)
    ' Every substring is tested in order with no status check, so a reply matching several names
    ' leaves the last matched button checked.
    If (rcvstr.Contains("RD")) Then rbPmRdShape.Checked = True
    If (rcvstr.Contains("RU")) Then rbPmRuShape.Checked = True
    If (rcvstr.Contains("SINE")) Then rbPmSineShape.Checked = True
    If (rcvstr.Contains("SQU")) Then rbPmSquShape.Checked = True
    If (rcvstr.Contains("TRI")) Then rbPmTriShape.Checked = True
  End Sub

  Private Sub pmdevcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_SUCCESS Then
      setPmDevValue_GUI(APConv.StrToD(rcvstr))
    End If
  End Sub

  Private Sub pmstatcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' The button is shown on only when the reply is true and conflictsList holds neither "PM
      ' INT" nor "PM EXT". The SLM entry then follows whichever source radio is checked.
      If APConv.StrToB(rcvstr) And
       Not (conflictsList.Contains("PM INT") Or conflictsList.Contains("PM EXT")) Then
        setBtnOn(btnPmStat)
        If rbPmExt.Checked Then setSLM(SLMEnum.PM_EXT) Else setSLM(SLMEnum.PM_INT)
      Else
        setBtnOff(btnPmStat)
      End If
    End If
  End Sub

  Private Sub roscsourcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then refSelector(rcvstr)
  End Sub

  Private Sub roscsourcb2(result As ViStatus, rcvstr As String)

    ' The second reference is only handled on dual units.
    If isDual Then
      If result = ViStatus.VI_ERR_NONE Then refSelector2(rcvstr)
    End If
  End Sub
  Private Sub roscextfreqcb2(result As ViStatus, rcvstr As String)
    ' The reply is in Hz and the control shows MHz, so 10000000 becomes 10.
    If result = ViStatus.VI_ERR_NONE Then apfref2.SetVal(APConv.StrToD(rcvstr) / 1000000, True)
  End Sub

  Private Sub roscextfreqmaxcb2(result As ViStatus, rcvstr As String)
    Dim test As Double
    If result = ViStatus.VI_ERR_NONE Then
      apfref2.MaxVal = APConv.StrToD(rcvstr) / 1000000
      test = APConv.StrToD(rcvstr)
      apfref2.MaxVal = test / 1000000
      ' Output choices are enabled by the reported maximum. A maximum of 100000000 enables the 10
      ' and 100 options but not 1 GHz, and a maximum of 0 enables all three.
      rbRefOutp10.Enabled = test >= 10000000 Or test = 0
      rbRefOutp100.Enabled = test >= 100000000 Or test = 0
      rbRefOutp1GHz.Enabled = test >= 1000000000 Or test = 0
    End If
  End Sub

  Private Sub roscextfreqmincb2(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      apfref2.MinVal = APConv.StrToD(rcvstr) / 1000000
    End If

  End Sub

  Private Sub roscextfreqcb(result As ViStatus, rcvstr As String)

    If result = ViStatus.VI_ERR_NONE Then apfref1.SetVal(APConv.StrToD(rcvstr) / 1000000, True)
  End Sub

  Private Sub roscextfreqmaxcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' Same Hz-to-MHz scaling as the second reference, applied to apfref1.
      apfref1.MaxVal = APConv.StrToD(rcvstr) / 1000000
    End If
  End Sub

  Private Sub roscextfreqmincb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      apfref1.MinVal = APConv.StrToD(rcvstr) / 1000000
    End If
  End Sub
#End Region
  Private Sub lfofreqcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then apLfoFreq.SetVal(APConv.StrToD(rcvstr), True)
  End Sub

  Private Sub lfofreqmaxcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      apLfoFreq.MaxVal = APConv.StrToD(rcvstr)
    End If
  End Sub

  Private Sub lfofreqmincb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      apLfoFreq.MinVal = APConv.StrToD(rcvstr)
    End If
  End Sub

  Private Sub lfosourcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' A reply outside the three known names leaves the source radios unchanged.
      Select Case rcvstr
        Case "PULM"
          rbLfoSourPulm.Checked = True
        Case "LFG"
          rbLfoSourLfg.Checked = True
        Case "TRIG"
          rbLfoSourTrig.Checked = True
      End Select
    End If
  End Sub

  Private Sub lfostatcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' The options are displayed on every successful reply, whether the generator is on or off.
      displayLowFreqGeneratorOptions(True)
      ' LFO is shown on only if the reply is true, internal AM is not active and isAPGEN is false.
      ' Otherwise LFO is removed from the SLM and the button is set off, even when the instrument
      ' reports it on.
      If APConv.StrToB(rcvstr) And (Not isSLM(SLMEnum.AM_INT) And
                                    Not isAPGEN) Then
        setSLM(SLMEnum.LFO)
        setBtnOn(btnLfoStat)
      Else
        clearSLM(SLMEnum.LFO)
        setBtnOff(btnLfoStat)
      End If
    End If
  End Sub

  Private Sub lfoamplcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then apLfoAmpl.SetVal(APConv.StrToD(rcvstr), True)
  End Sub

  Private Sub lfoshapcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' The radio changes sit between enterQuietMode and exitQuietMode, and the pair must stay
      ' balanced so quiet mode is always left after the Select.
      enterQuietMode()
      Select Case rcvstr
        Case "SINE" : rbLfoShapSine.Checked = True
        Case "TRI" : rbLfoShapTri.Checked = True
        Case "SQU" : rbLfoShapSqu.Checked = True
      End Select
      exitQuietMode()
    End If
  End Sub

  '///////////////////////////////////////////////////////////////////////////////
  ' Frequency Sweep
  '///////////////////////////////////////////////////////////////////////////////

#Region "sweep freq"
  Private Sub fstartcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then apfstartfreq.SetVal(APConv.StrToD(rcvstr), True)
  End Sub
  Private Sub fstopcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then apfstopfreq.SetVal(APConv.StrToD(rcvstr), True)
  End Sub


  Private Sub ftrigcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' Only the reply "1" checks the trigger box and shows the apply button; any other reply
      ' clears and hides them.
      If rcvstr = "1" Then
        triggerFreqCWCheckbox.Checked = True
        CWTriggerApplyFreqBtn.Visible = True
      Else
        triggerFreqCWCheckbox.Checked = False
        CWTriggerApplyFreqBtn.Visible = False
      End If
    End If
  End Sub
#End Region

  ' Power Sweep Callback functions
  '///////////////////////////////////////////////////////////////////////////////

#Region "sweep power"
  Private Sub pstartcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then apPowStar.SetVal(APConv.StrToD(rcvstr), False)
  End Sub
  Private Sub pstopcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then apPowStop.SetVal(APConv.StrToD(rcvstr), False)
  End Sub

  Private Sub swespaccb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      If rcvstr = "LIN" Then rblinear.Checked = True
      If rcvstr = "LOG" Then rblog.Checked = True
    End If
  End Sub

  Private Sub swedircb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' Any reply other than "UP" checks FrSwRand.
      If rcvstr = "UP" Then FrSwRand.Checked = False Else FrSwRand.Checked = True
    End If
  End Sub

  Private Sub swecouncb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' One repeat-count reply drives both the frequency-sweep and power-sweep controls. "INF"
      ' checks both infinite boxes, and any other reply is trimmed and copied into both repeat
      ' fields.
      If rcvstr = "INF" Then
        FrSwInf.Checked = True
        PwSwInf.Checked = True
      Else
        FrSwInf.Checked = False
        PwSwInf.Checked = False
        rcvstr = rcvstr.Trim()
        Me.FrSwRep.Text = rcvstr
        Me.PwSwRep.Text = rcvstr
      End If
    End If
  End Sub

  Private Sub swedwelcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      Dim dval As Double = APConv.StrToD(rcvstr)
      ' The reply is in seconds and the fields hold milliseconds, so 0.005 becomes 5. A value
      ' outside a field's Minimum..Maximum makes the Value assignment throw.
      FrSwDwTi.Value = Convert.ToDecimal(dval * 1000) ' ms
      PwSwDwTi.Value = Convert.ToDecimal(dval * 1000) ' ms
    End If
  End Sub

  Private Sub swedelcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      Dim dval As Double = APConv.StrToD(rcvstr)
      ' Same seconds-to-milliseconds scaling for the sweep delay, shared by both sweep tabs.
      FrSwOffT.Value = Convert.ToDecimal(dval * 1000) ' ms
      PwSwOfTi.Value = Convert.ToDecimal(dval * 1000) ' ms
    End If
  End Sub

  Private Sub swepoincb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      rcvstr = rcvstr.Trim()
      ' The trimmed point count goes into both sweep tabs.
      Me.FrSwPo.Text = rcvstr
      Me.PwSwPo.Text = rcvstr
    End If
  End Sub
#End Region

  ' Get power, phase, frequency Callback functions
  '///////////////////////////////////////////////////////////////////////////////

  Private Sub getpowcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' The power display is updated only when apsyn is false.
      If Not apsyn Then Appwr1.SetVal(APConv.StrToD(rcvstr), True)
    End If
  End Sub
  Private Sub getphasecb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then
      Dim rd As Double = APConv.StrToD(rcvstr)
      ' The reply is in radians; pi/2 becomes 90 degrees.
      rd = rd / Math.PI * 180
      Apphase1.SetVal(rd, True)
    End If
  End Sub
  Private Sub getfreqcb(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then Apfreq1.SetVal(APConv.StrToD(rcvstr), True)
  End Sub

  Private Sub getfreqcb1b(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then apfreq1b.SetVal(APConv.StrToD(rcvstr), True)
  End Sub

  Private Sub getfreqcb2(result As ViStatus, rcvstr As String)
    If result = ViStatus.VI_ERR_NONE Then apfreq2.SetVal(APConv.StrToD(rcvstr), True)
  End Sub

  ' list callbacks
  Private Sub listlencb(result As ViStatus, rcvStr As String)
    ' The reply is parsed as a 32-bit integer and becomes the list length limit used elsewhere
    ' through range_settings.
    If result = ViStatus.VI_ERR_NONE Then APSINsettings.range_settings.LIST_LEN_MAX = APConv.StrToI32(rcvStr)
  End Sub
  Private Sub listcouncb(result As ViStatus, rcvStr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' A reply containing INF checks the infinite box; any other reply clears it and goes
      ' straight into the count text.
      If rcvStr.Contains("INF") Then
        cbLSweepRepInf.Checked = True
      Else
        cbLSweepRepInf.Checked = False
        tbLSweepRep.Text = rcvStr
      End If
    End If
  End Sub
  Private Sub listdircb(result As ViStatus, rcvStr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' "UP" is tested before "DOWN", and any other reply selects random order.
      If rcvStr.Contains("UP") Then
        rbLsweepUp.Checked = True
      ElseIf rcvStr.Contains("DOWN") Then
        rbLsweepDown.Checked = True
      Else
        rbLsweepRand.Checked = True
      End If
    End If
  End Sub
  Private Sub sweepcyclemaxcb(result As ViStatus, rcvStr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' Dwell and delay share one reported maximum, and both minimums are reset to 0.
      APSINsettings.range_settings.DWEL_MAX = APConv.StrToD(rcvStr)
      APSINsettings.range_settings.DEL_MAX = APConv.StrToD(rcvStr)
      APSINsettings.range_settings.DWEL_MIN = 0
      APSINsettings.range_settings.DEL_MIN = 0
    End If
  End Sub
  Private Sub sweepcyclemincb(result As ViStatus, rcvStr As String)
    If result = ViStatus.VI_ERR_NONE Then
      ' The reported minimum is lowered by 0.000001, so 0.01 is stored as 0.009999.
      APSINsettings.range_settings.DWEL_DEL_MIN = APConv.StrToD(rcvStr) - 0.000001
      APSINsettings.range_settings.DWEL_DEL_MIN_PE = 0.019999 'is hardcoded 
    End If
  End Sub
  Private Sub GetPowStepCallback(result As ViStatus, rcvString As String)
    If result = ViStatus.VI_ERR_NONE Then
      APSINsettings.range_settings.POW_STEP = APConv.StrToD(rcvString)
    End If
  End Sub

  Private Sub GetMaxFreqCallback(result As ViStatus, rcvString As String)
    If result = ViStatus.VI_ERR_NONE Then
      APSINsettings.range_settings.FREQ_MAX = APConv.StrToD(rcvString)
    End If
  End Sub

  Private Sub GetMinFreqCallback(result As ViStatus, rcvString As String)
    If result = ViStatus.VI_ERR_NONE Then
      APSINsettings.range_settings.FREQ_MIN = APConv.StrToD(rcvString)
    End If
  End Sub

  Private Sub GetMinPowCallback(result As ViStatus, rcvString As String)
    If result = ViStatus.VI_ERR_NONE Then
      APSINsettings.range_settings.POW_MIN = APConv.StrToD(rcvString)
    End If
  End Sub

  Private Sub GetMaxPowCallback(result As ViStatus, rcvString As String)
    If result = ViStatus.VI_ERR_NONE Then
      APSINsettings.range_settings.POW_MAX = APConv.StrToD(rcvString)
      ' The maximum power also caps the CW power control and both power-sweep endpoints, not just
      ' range_settings.
      Appwr1.MaxVal = APConv.StrToD(rcvString)
      apPowStar.MaxVal = APConv.StrToD(rcvString)
      apPowStop.MaxVal = APConv.StrToD(rcvString)
    End If
  End Sub

  Private Sub other_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Settings are saved first, then the connection is closed, and apc is disposed last.
    saveform()
    CloseConnection(True)
    apc.Dispose()
  End Sub

  Private Sub other_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.F2 Then
      ' F2 connects to the typed port when it is a valid TCP port, or to the default port when the
      ' box is empty. An invalid entry only shows a message and opens no connection.
      If tbPort.Text <> "" Then
        If StringValidation.isValidTcpPort(tbPort.Text) Then
          OpenConnectionTo(False, Nothing, CInt(tbPort.Text))
        Else
          MsgBox(LanguageHelper.getStringInCurrentLanguage("Specified Port invalid"))
        End If
      Else
        OpenConnectionTo(False, Nothing, port_settings.get_default_port)
      End If
    End If

    If e.KeyCode = Keys.F1 Then
      Dim s As String = ""
      ' The help text depends on GuiSupplier, and an unrecognised value leaves the message empty.
      ' Answering Yes opens the HelpProvider's namespace.
      If GuiSupplier = "Zurich" Then s = LanguageHelper.getStringInCurrentLanguage("Visit AlroLor Website for more information")
      If GuiSupplier = "Solbeno" Then s = "Visit Solbeno Nucleonics Website for more information"
      If GuiSupplier = "Torrance" Then s = "Visit QUAVEVIO Website for more information"
      Dim result As MsgBoxResult = MsgBox(s, MsgBoxStyle.YesNo, LanguageHelper.getStringInCurrentLanguage("Online Help"))
      If result = vbYes Then Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End If
    If e.KeyCode = Keys.F3 Then
      ' F3 toggles debug mode. Leaving debug writes "122" and entering it writes "123" under
      ' tool/lastTab, which lookForDebugMode reads at the next start.
      If GuiVersion = GUIVERSIONS.DEBUG Then
        GuiVersion = GUIVERSIONS.STANDARD
        Dim ss As guiSettingsSerial
        ss = SerializationHelper.getSerialData(my_application_path)
        SerializationHelper.writeToFile(ss, "tool", "lastTab", "122")

        SerializationHelper.setSerialData(ss, my_application_path)
      Else
        Dim s = New passwordBox(LanguageHelper.getStringInCurrentLanguage("Debug Version"), LanguageHelper.getStringInCurrentLanguage("Enter Password"), "", True)
        s.ShowDialog()

        ' Only the exact expected string enables debug. Any other input, including cancelling,
        ' falls back to standard and writes nothing.
        If s.returnString = "<DEBUG_PASSWORD>" Then
          GuiVersion = GUIVERSIONS.DEBUG

          Dim ss As guiSettingsSerial
          ss = SerializationHelper.getSerialData(my_application_path)
          SerializationHelper.writeToFile(ss, "tool", "lastTab", "123")

          SerializationHelper.setSerialData(ss, my_application_path)
        Else
          GuiVersion = GUIVERSIONS.STANDARD
        End If
      End If
      ' Whatever mode results, the colours, painting and visible tabs are rebuilt for it.
      recolerGui()
      Me.Invalidate()
      loadAndDisTabs()
    End If
    If e.KeyCode = Keys.F9 Then
      ' The downloaded update text is passed on, and it is an empty string when the download
      ' failed.
      checkForUpdate(getStrFromPage(), False)
    End If

    If e.KeyCode = Keys.Escape Then
      ' Application.Exit is called only after the user answers Yes.
      If MsgBox(LanguageHelper.getStringInCurrentLanguage(LanguageHelper.getStringInCurrentLanguage("Do you want to Exit SIGNAL GENERATOR GUI?")), MsgBoxStyle.YesNo, LanguageHelper.getStringInCurrentLanguage("Exit")) = MsgBoxResult.Yes Then
        Application.Exit()
      End If
    End If

    If e.Control AndAlso e.KeyCode = Keys.I Then
      openInteractiveIODialog()
    End If
  End Sub

  Private Sub lookForDebugMode()

    Dim s As String = ""

    Dim ssSettings As guiSettingsSerial

    ssSettings = SerializationHelper.getSerialData(my_application_path)
    ' Only the stored value "123" selects debug. Any other value, or the empty default when the
    ' key is absent, selects standard.
    Dim str As String = SerializationHelper.readFromFile(ssSettings, "tool", "lastTab", "")

    If s = "" Then
      If str = "123" Then
        GuiVersion = GUIVERSIONS.DEBUG
      Else
        GuiVersion = GUIVERSIONS.STANDARD
      End If
    End If
  End Sub
    Private Function getDivFromPage() As String
        Dim div As String = ""

        Dim url As String = "http://www.signal-tools.example/index.php?option=com_content&view=article&id=68:signal-generator-gui-updater&catid=2&tmpl=component&print=1&layout=default&page=&lang=en#"
        Dim client As New WebClient

        ' The page is fetched only when CheckAddress accepts the address; otherwise the empty
        ' string is returned.
        If CheckAddress(url) Then
            Dim html As String = client.DownloadString(url)
            ' The text between the article div marker and the next closing div is kept, with <p>
            ' tags removed. For example, A<p>B</div> after the marker yields "AB".
            Dim position As Integer = html.IndexOf("<div class=""art-article"">")
            div = html.Substring(position + "<div class=""art-article"">".Length)
            position = div.IndexOf("</div>")
            div = div.Substring(0, position)
            div = div.Replace("<p>", "")
        End If

        Return div
    End Function


    Private Function getStrFromPage() As String
        Dim strFromUpdater As String

        Try
            ' SecurityProtocol is a process-wide setting, so every later ServicePointManager-based
            ' request also uses TLS 1.2.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim client As New WebClient
            strFromUpdater = client.DownloadString("https://updates.signal-tools.example/latest_updates/updates.auff")

        Catch ex As Exception
            ' Any failure, including network errors, yields an empty string rather than an
            ' exception.
            strFromUpdater = ""
        End Try

        Return strFromUpdater
    End Function
End Class
