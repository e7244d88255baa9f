' Keeps a cached copy of an instrument's frequency, power, reference, sweep and modulation
' settings by polling it on a 300 ms Windows Forms timer. Each tick that passes its guards queues
' text queries through APSINcomm.AJob, each paired with a private callback. The callback parses
' the reply, compares it with a public field and, when it differs or a forced first read is
' pending, stores it and raises the matching event. Public Poll* flags choose the optional query
' groups, while the Init* flags and firstReadCompleted force events after Start. Start must run
' before susp, resu and pause do anything; Halt blocks them again.
Imports System.Timers
Imports System.Threading
Imports System.Globalization
Imports EZDevHelper
Imports APComm.APMFComm

''' <summary>
''' One instance works against the single APSINcomm passed to the constructor. Its public value
''' fields hold the last reply each callback accepted, so code reading them sees the same values the
''' events announced.
''' </summary>
Public Class APSINpoll
    ''' <summary>
    ''' The Poll* flags are read afresh on every tick, so changing one takes effect on the next
    ''' tick. PollPow gates POW?, PollFreq gates FREQ? and PollPhase gates PHAS?.
    ''' </summary>
    Public PollPow, PollFreq, PollPhase As Boolean
    ''' <summary>
    ''' When set, each tick also queries both channels' frequencies and phase adjustments. PHAS:ADJ?
    ''' is routed to PollPhaseCallback, the same callback that PHAS? uses.
    ''' </summary>
    Public PollDualFreq As Boolean = False
    ''' <summary>
    ''' PollRFOnOff gates both OUTP:STAT? and SOUR:SEL?. PollQuesCond2 and PollRoscLockExtV gate no
    ''' query; PollQuesCondCallback reads them to decide which lock event it raises.
    ''' </summary>
    Public PollRFOnOff, PollQuesCond, PollQuesCond2, PollRoscLockExtV As Boolean
    ''' <summary>
    ''' PollRefFreq gates five reference queries, and PollRefFreq2 gates the SOUR2 frequency and
    ''' source pair.
    ''' </summary>
    Public PollRefFreq, PollRefFreq2 As Boolean
    Public PollSweListMod As Boolean
    ''' <summary>
    ''' Gates the alcadc/ and DIAG:BATT? queries together.
    ''' </summary>
    Public PollAdcBatt As Boolean
    ''' <summary>
    ''' Normally set through StartPollStatOperEven. The callback checks it again, so replies that
    ''' arrive after StopPollStatOperEven are dropped.
    ''' </summary>
    Public PollStatOperEven As Boolean
    ''' <summary>
    ''' When set, each tick restarts a SYST:ERR? chain that PollSystErrCallback keeps re-queuing
    ''' until the instrument reports error number 0.
    ''' </summary>
    Public PollSystErr As Boolean
    Public PollFMPM As Boolean
    Public PollContTemp As Boolean
    Public PollTaxValue, PollAlcdacValue As Boolean
    Public PollSweFreq, PollSwePow, PollSweBlan, PollVarOutp, PollLFOFreq As Boolean
    ''' <summary>
    ''' Starts False and evSweFreq fires only on a transition, so a first FREQ:MODE? reply without
    ''' SWE raises nothing.
    ''' </summary>
    Public SweFreqState As Boolean = False
    Public SwePowState As Boolean = False
    ''' <summary>
    ''' This flag is one-shot: the tick clears it right after queuing the four ILS depth queries, so
    ''' it must be set again for each refresh.
    ''' </summary>
    Public pollIlsVor As Boolean
    Public Event evSwePow(ByVal swePowState As Boolean)
    Public Event evSweFreq(ByVal sweFreqState As Boolean)
    Public Event evContTemp(ByVal temp As String)
    Public Event evTaxValue(ByVal tax As String)
    Public Event evAlcdacValue(ByVal alcdac As String)
    Public Event evSweBlanOnOff(ByVal sweBlanState As Boolean)
    Public sweBlanState As Boolean
    ''' <summary>
    ''' While True, the next SWE:BLAN? reply handled by PollSweBlanCallback raises evSweBlanOnOff
    ''' even if unchanged. ForceInit sets it.
    ''' </summary>
    Public InitSweBlanState As Boolean
    Public Event evRFOnOff(ByVal RFState As Boolean)
    Public Event evSourSel(ByVal SourSel As Integer)
    Public RFState As Boolean
    ''' <summary>
    ''' Holds the last SOUR:SEL? reply as an integer; 0 also stands for a reply that failed to
    ''' convert.
    ''' </summary>
    Public SourSel As Integer
    Public InitSourSel As Boolean
    Public InitRFState As Boolean
    Public Event evRefLock(ByVal RefState As Boolean)
    Public RefState As Boolean
    Public Event evRefLock2(ByVal RefState As Boolean)
    Public RefState2 As Boolean
    ''' <summary>
    ''' While True, the next STAT:QUES:COND? reply raises evQuesPow even if unchanged. The callback
    ''' clears it after every reply.
    ''' </summary>
    Public InitQuesCond As Boolean
    Public InitQuesCond2 As Boolean
    Public Event evQuesPow(ByVal QuesPow As Boolean)
    Public QuesPow As Boolean
    ''' <summary>
    ''' Holds the last STAT:QUES:MOD:COND? value. ForceInit resets it to 0, so any nonzero condition
    ''' is announced again after Start.
    ''' </summary>
    Public QuesModCond As Integer
    Public QuesModCond2 As Integer
    Public Event evQuesModCond(ByVal QuesModCond As Integer)
    Public Event evQuesModCond2(ByVal QuesModCond2 As Integer)
    Public Event evRefConfCh(ByVal RefFreq As Double, ByVal RefSour As String)
    Public Event evRefConfCh2(ByVal RefFreq As Double, ByVal RefSour As String)
    Public Event evRefOutConfCh(ByVal RefOutFreq As Double, ByVal RefOut As String)
    Public Event ev_ref_clk_out(ByVal ref_clock_out As Boolean)
    Public RefFreq As Double
    Public InitRefFreq As Boolean
    ''' <summary>
    ''' Carries the ROSC:EXT:FREQ? result from PollRefFreqCallback to PollRefSourCallback, which
    ''' runs on the next queued reply. The value -1.0 marks a failed conversion.
    ''' </summary>
    Dim RefFreqNew As Double
    Public init_ref_clk_out As Boolean
    Dim ref_clk_out As Boolean
    Public RefOut As String
    Public RefOutFreq As Double
    Public InitRefOutFreq As Boolean
    ''' <summary>
    ''' Carries ROSC:OUTP:FREQ? from PollRefOutFreqCallback to PollRefOutCallback. A failed
    ''' conversion stores 10.0 here instead of a sentinel.
    ''' </summary>
    Dim RefOutFreqNew As Double
    Public RefFreq2 As Double
    Public InitRefFreq2 As Boolean
    Dim RefFreqNew2 As Double
    Public RefSour, RefSour2 As String
    Public Event evFreqCh(ByVal Freq As String)
    Public Event evFreqDual1Ch(ByVal FreqDual1 As String)
    Public Event evFreqDual2Ch(ByVal FreqDual2 As String)
    ''' <summary>
    ''' Stored as the raw reply text, so change detection is textual. Two spellings of the same
    ''' number count as a change.
    ''' </summary>
    Public Freq As String
    Public FreqDual1, FreqDual2 As String
    ''' <summary>
    ''' These fields hold the raw reply text, which the callbacks divide by pi and multiply by 180.
    ''' The phase events carry the degree value rather than this text.
    ''' </summary>
    Public PhaseStd, PhaseDual1, PhaseDual2 As String
    Public Event evPhaseCh(ByVal Phase As String)
    Public Event evPhaseDual1Ch(ByVal Phase As String)
    Public Event evPhaseDual2Ch(ByVal Phase As String)
    ''' <summary>
    ''' One flag is shared by PollFreqCallback and both dual-frequency callbacks. Whichever of them
    ''' accepts a reply first after ForceInit clears it, so the others get no forced event.
    ''' </summary>
    Public InitFreq As Boolean
    Public Event evPowCh(ByVal Pow As Double)
    Public Pow As Double
    Public InitPow As Boolean
    Public Event evADCVal(ByVal ADCVal As Integer)
    Public ADCVal As Integer
    Public Event evBatteryVoltageChanged(ByVal voltage As Double)
    Public BatteryVoltage As Double
    Public Event evStatOperEven(ByVal StatOperEven As OPER_reg)
    Public Event evFMPMSour(ByVal FMSour As Boolean)
    Public StatOperEven As OPER_reg
    Public FMSour As Boolean
    Public PMSour As Boolean

    ''' <summary>
    ''' These are Integer fields, but the callbacks parse Double replies. The value is rounded to a
    ''' whole number when stored, while the event carries the unrounded Double.
    ''' </summary>
    Public ref_outp_mhz_max As Integer
    Public ref_outp_mhz_min As Integer
    Public ref_outp_mhz As Integer
    Public var_ref_outp_hz As Integer
    Public lfo_freq_hz As Double
    Public Event ref_out_max_changed(ByVal val As Double)
    Public Event ref_out_min_changed(ByVal val As Double)
    Public Event ref_out_changed(ByVal val As Double)
    Public Event var_ref_out_changed(ByVal val As Double)
    Public Event lfo_freq_changed(ByVal val_hz As Double)

    ''' <summary>
    ''' Both fields keep the reply in the units the instrument sent. Their events carry the value
    ''' divided by 1,000,000.
    ''' </summary>
    Public freq_span_hz, freq_centre_hz As Double
    Public Event freq_cent_changed(ByVal val As Double)
    Public Event freq_span_changed(ByVal val As Double)

    Public start_freq_hz, stop_freq_hz As Double
    Public Event start_freq_changed(ByVal val As Double)
    Public Event stop_freq_changed(ByVal val As Double)

    Public start_pow_dbm, stop_pow_dbm As Double
    Public Event start_pow_changed(ByVal val As Double)
    Public Event stop_pow_changed(ByVal val As Double)

    Public num_sweep_points As Integer
    Public Event num_sweep_points_changed(ByVal val As Integer)

    Public sweep_spacing As String
    Public Event sweep_spacing_changed(ByVal val As String)

    Public num_sweep_reps As Integer
    Public num_list_reps As Integer
    Public Event num_sweep_reps_changed(ByVal val As Integer)
    Public Event num_list_reps_changed(ByVal val As Integer)

    ''' <summary>
    ''' True while SWE:COUN? answers INF. num_sweep_reps keeps its last numeric count meanwhile;
    ''' list_count_infinite does the same for LIST:COUN?.
    ''' </summary>
    Public sweep_count_infinite
    Public list_count_infinite
    Public Event sweep_points_infinite_changed(ByVal inf As Boolean)
    Public Event list_points_infinite_changed(ByVal inf As Boolean)

    ''' <summary>
    ''' Both hold the reply multiplied by 1000; for example, a reply of 0.015 is stored as 15.
    ''' </summary>
    Public sweep_dwell_time As Double
    Public sweep_delay_time_ms As Double
    Public Event sweep_dwell_time_changed(ByVal val As Double)
    Public Event sweep_delay_time_changed(ByVal val As Double)

    Public sweep_direction As String
    Public Event sweep_direction_changed(ByVal val As String)

    Public sweep_blanking As Boolean
    Public Event sweep_blanking_changed(ByVal blank As Boolean)

    Public sweep_delay_auto As Boolean
    Public Event sweep_delay_auto_changed(ByVal auto As Boolean)

    Public pulm_int_period As Double
    Public Event pulm_int_period_changed(ByVal val As Double)
    Public pulm_pulse_width As Double
    Public Event pulm_pulse_width_changed(ByVal val As Double)

    'lfo
    Public lfo_state As Boolean
    Public Event lfo_state_changed(ByVal state As Boolean)
    Public source_lfg As Boolean
    Public Event source_lfg_changed(ByVal state As Boolean)

    'am
    Public am_state As Boolean
    Public Event am_state_changed(ByVal state As Boolean)

    'trig
    Public trig_outp_polarity_state As String
    Public Event trig_outp_polarity_changed(ByVal state As String)

    Public Event chirp_time_changed(ByVal state As Double)
    Public chirp_time As Double

    Public Event chirp_repetition_period_changed(ByVal state As Double)
    Public chirp_repetition_period As Double

    'ils vor mod
    Public ils_loc_am0_depth As Double
    Public Event ils_loc_am0_depth_changed(ByVal state As Double, ByVal mode As String)
    ''' <summary>
    ''' The AM1 depth fields are declared String while the AM0 ones are Double. The callbacks assign
    ''' a Double to them, so they hold its text form.
    ''' </summary>
    Public ils_loc_am1_depth As String
    Public Event ils_loc_am1_depth_changed(ByVal state As Double, ByVal mode As String)
    Public ils_gs_am0_depth As Double
    Public Event ils_gs_am0_depth_changed(ByVal state As Double, ByVal mode As String)
    Public ils_gs_am1_depth As String
    Public Event ils_gs_am1_depth_changed(ByVal state As Double, ByVal mode As String)

    'modulation sections
    Public pulse_mod_enabled, am_mod_enabled, fm_mod_enabled, pm_mod_enabled, chirp_mod_enabled, vor_mod_enabled, ils_gs_mod_enabled, ils_loc_mod_enabled, dme_mod_enabled As Boolean
    Public Event pulse_mod_enabled_changed(ByVal state As Boolean)
    Public Event am_mod_enabled_changed(ByVal state As Boolean)
    Public Event fm_mod_enabled_changed(ByVal state As Boolean)
    Public Event pm_mod_enabled_changed(ByVal state As Boolean)
    Public Event chirp_mod_enabled_changed(ByVal state As Boolean)
    Public Event vor_mod_enabled_changed(ByVal state As Boolean)
    Public Event ils_mod_enabled_changed(ByVal state As Boolean)
    Public Event dme_mod_enabled_changed(ByVal state As Boolean)

    Public output_blanking_state As Boolean = False
    Public Event output_blanking_changed(ByVal state As Boolean)
    Public output_off_mode As String
    Public Event output_off_mode_changed(ByVal state As String)
    ''' <summary>
    ''' Starts True and is overwritten by the first ROSC:LOCK:VALid? reply, which always raises an
    ''' event because firstReadCompleted is False then.
    ''' </summary>
    Public ref_lock_valid As Boolean = True
    Public Event ref_lock_valid_changed(ByVal state As Boolean)

    Public phsEnabled As Boolean = True
    Public Event phsEnabled_Changed(ByVal state As Boolean)
    ''' <summary>
    ''' Start clears this flag and doNothingCallback sets it. While it is False, most value
    ''' callbacks raise their event even when the value is unchanged, so subscribers receive a full
    ''' snapshot.
    ''' </summary>
    Public firstReadCompleted As Boolean = False

    Public Event evSystErr(ByVal SystErr() As String)
    ''' <summary>
    ''' Collects the SYST:ERR? replies of one chain in arrival order. It is Nothing when no errors
    ''' are pending, and it is handed to evSystErr and then dropped when the chain ends.
    ''' </summary>
    Private SystErr() As String = Nothing
    Private SystErrCnt As Integer
    ''' <summary>
    ''' Counts nested susp calls, and the timer runs only while the count is 0. The constructor sets
    ''' it to Int32.MaxValue and Start sets it to 0.
    ''' </summary>
    Private depth As Integer
    Private active As Boolean
    ''' <summary>
    ''' While True, susp, resu and pause return at once. The constructor and Halt set it, and Start
    ''' clears it.
    ''' </summary>
    Private blocked As Boolean
    ''' <summary>
    ''' A Windows Forms timer raises Tick through the message loop of the thread that owns it, so
    ''' tmrPoll_tick runs on that UI thread.
    ''' </summary>
    Private WithEvents tmrPoll As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Advances modulo 100, cycling through 0 to 99, on each tick that passes the Busy and omitnext
    ''' checks, even when polling is inactive.
    ''' </summary>
    Private PollCounter As Integer
    ''' <summary>
    ''' Set by pause. The next tick consumes it and sends nothing, and while it is set the
    ''' frequency, phase and power callbacks discard their replies.
    ''' </summary>
    Private omitnext As Boolean
    ''' <summary>
    ''' Lets the first tick after Start send its queries even while apsincomm reports Busy. The tick
    ''' clears it once it gets past the active check.
    ''' </summary>
    Private InitAny As Boolean
    Dim apsincomm As APSINcomm


    ''' <summary>
    ''' Receives the STAT:OPER? value; PollStatOperEvenCallback invokes it only when that value is
    ''' nonzero.
    ''' </summary>
    Delegate Sub StatOperCallbackDel(ByVal StatOperEven As OPER_reg)
    Dim StatOperCallback As StatOperCallbackDel

    ''' <summary>
    ''' Leaves the poller blocked, with the timer stopped and every Poll flag off, so nothing is
    ''' queried until Start.
    ''' </summary>
    Sub New(ByVal apsincomm As APSINcomm)
        Me.apsincomm = apsincomm
        tmrPoll.Stop()
        tmrPoll.Interval = 300
        active = False
        blocked = True
        depth = Int32.MaxValue
        PollFreq = False
        PollPhase = False
        PollPow = False
        PollRFOnOff = False
        PollQuesCond = False
        PollQuesCond2 = False
        PollRoscLockExtV = False
        PollStatOperEven = False
        PollSystErr = False
        InitAny = False
        PollFMPM = False
        PollTaxValue = False
        PollAlcdacValue = False
        PollContTemp = False
        PollSweFreq = False
        PollSwePow = False
        PollSweBlan = False
        PollVarOutp = False
        PollRefFreq2 = False
        PollLFOFreq = False
        pollIlsVor = False
        firstReadCompleted = False
    End Sub
    ''' <summary>
    ''' Suspensions nest. For example, after Start, calling susp twice takes depth from 0 to 2 and
    ''' stops the timer; the first resu leaves it stopped at 1. The call does nothing while blocked
    ''' and throws if depth is already Int32.MaxValue.
    ''' </summary>
    Public Sub susp()
        If blocked Then Exit Sub
        If depth < Int32.MaxValue Then
            depth += 1
        Else
            Throw New Exception("POLL DISABLE OVERFLOW")
        End If
        If active Then
            active = False
            tmrPoll.Stop()
        End If
    End Sub
    ''' <summary>
    ''' Each call must match an earlier susp; a resu at depth 0 throws. Only the call that brings
    ''' depth back to 0 marks the poller active and restarts the timer.
    ''' </summary>
    Public Sub resu()
        If blocked Then Exit Sub
        If depth > 0 Then
            depth -= 1
        Else
            Throw New Exception("POLL ENABLE OVERFLOW")
        End If
        If depth = 0 Then
            active = True
            tmrPoll.Start()
        End If
    End Sub
    Public Sub pause()
        'Laisz sie nicht durch Susp()
        If blocked Or Not active Then Exit Sub
        ' Skips exactly one tick rather than suspending; it does nothing while blocked or
        ' inactive.
        omitnext = True
    End Sub
    ''' <summary>
    ''' The order matters. Halt runs first if already polling, the counters and flags are reset, and
    ''' ForceInit makes the next replies raise events. Then one tick runs immediately, with its Busy
    ''' check bypassed by InitAny, before the timer starts. Only a FormatException from that tick is
    ''' caught; any other exception leaves Start before the timer is started.
    ''' </summary>
    Public Sub Start()
        firstReadCompleted = False
        If active Then Me.Halt()
        depth = 0
        omitnext = False
        blocked = False
        active = True
        ForceInit()
        Try
            tmrPoll_tick(Nothing, Nothing)
        Catch ex As FormatException
            Console.WriteLine(ex.Message)
        End Try
        tmrPoll.Start()
    End Sub

    ''' <summary>
    ''' Arms the Init flags for RF state, source select, sweep blanking, questionable condition,
    ''' frequency and power. InitRefFreq, InitRefFreq2, InitRefOutFreq and init_ref_clk_out are not
    ''' touched here.
    ''' </summary>
    Sub ForceInit()
        QuesModCond = 0
        InitSweBlanState = True
        InitSourSel = True
        InitRFState = True
        InitQuesCond = True
        InitFreq = True
        InitPow = True
        InitAny = True
    End Sub
    ''' <summary>
    ''' Besides stopping the timer, it sets blocked, which turns susp, resu and pause into no-ops
    ''' until the next Start.
    ''' </summary>
    Public Sub Halt()
        tmrPoll.Stop()
        active = False
        blocked = True
    End Sub

    ''' <summary>
    ''' The guards run in order: skip while apsincomm is Busy unless an init is pending, skip once
    ''' if paused, advance PollCounter, then stop if inactive. Past them, the tick queues the
    ''' flagged optional groups, then a fixed set of queries sent on every tick, then the error
    ''' queries.
    ''' </summary>
    Private Sub tmrPoll_tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPoll.Tick

        If apsincomm.Busy And Not InitAny Then Exit Sub
        If omitnext = True Then omitnext = False : Exit Sub

        'Seldom jobs
        PollCounter = (PollCounter + 1) Mod 100

        If Not active Then Exit Sub
        InitAny = False 'init vars hinzugefuegt - da AJob laeuft, wird TMR_PEND gesetzt
        APSINcomm.COMobj.clear_buffer(apsincomm.sock_id)
        ' RF output state and source selection are polled together under the same flag.
        If PollRFOnOff = True Then
            apsincomm.AJob(New APQUERY("OUTP:STAT?", AddressOf PollRFOnOffCallback))
            apsincomm.AJob(New APQUERY("SOUR:SEL?", AddressOf PollSourSelCallback))
        End If
        If PollQuesCond = True Then
            apsincomm.AJob(New APQUERY("STAT:QUES:COND?", AddressOf PollQuesCondCallback))
        End If
        ' The queue order matters. PollRefSourCallback consumes RefFreqNew, which
        ' PollRefFreqCallback sets from the query queued just before it. Likewise
        ' PollRefOutCallback consumes RefOutFreqNew from ROSC:OUTP:FREQ?.
        If PollRefFreq = True Then
            apsincomm.AJob(New APQUERY("ROSC:EXT:FREQ?", AddressOf PollRefFreqCallback))
            apsincomm.AJob(New APQUERY("ROSC:SOUR?", AddressOf PollRefSourCallback))
            apsincomm.AJob(New APQUERY("ROSC:OUTP:FREQ?", AddressOf PollRefOutFreqCallback))
            apsincomm.AJob(New APQUERY("ROSC:OUTP?", AddressOf PollRefOutCallback))
            apsincomm.AJob(New APQUERY("ROSC:COUT?", AddressOf Poll_ref_clk_out_callback))

        End If
        ' The second channel follows the same frequency-before-source ordering as the first.
        If PollRefFreq2 = True Then
            apsincomm.AJob(New APQUERY("SOUR2:ROSC:EXT:FREQ?", AddressOf PollRefFreqCallback2))
            apsincomm.AJob(New APQUERY("SOUR2:ROSC:SOUR?", AddressOf PollRefSourCallback2))
        End If
        If PollFMPM = True Then
            apsincomm.AJob(New APQUERY("FM:SOUR?", AddressOf PollFMCallback))
            apsincomm.AJob(New APQUERY("PM:SOUR?", AddressOf PollPMCallback))
        End If
        If PollFreq = True Then
            apsincomm.AJob(New APQUERY("FREQ?", AddressOf PollFreqCallback))
        End If
        If PollPhase = True Then
            apsincomm.AJob(New APQUERY("PHAS?", AddressOf PollPhaseCallback))
        End If
        ' In dual mode, PHAS:ADJ? also lands in PollPhaseCallback. If PollPhase is set too, both
        ' PHAS? and PHAS:ADJ? replies update PhaseStd in the same tick.
        If PollDualFreq Then
            apsincomm.AJob(New APQUERY("SOUR1:FREQ?", AddressOf PollFreqDual1Callback))
            apsincomm.AJob(New APQUERY("SOUR2:FREQ?", AddressOf PollFreqDual2Callback))
            apsincomm.AJob(New APQUERY("SOUR1:PHAS:ADJ?", AddressOf PollPhaseDual1Callback))
            apsincomm.AJob(New APQUERY("SOUR2:PHAS:ADJ?", AddressOf PollPhaseDual2Callback))
            apsincomm.AJob(New APQUERY("PHAS:ADJ?", AddressOf PollPhaseCallback))
        End If
        If PollPow = True Then
            apsincomm.AJob(New APQUERY("POW?", AddressOf PollPowCallback))
        End If
        If PollAdcBatt = True Then
            apsincomm.AJob(New APQUERY("alcadc/", AddressOf PollADCValCallback))
            apsincomm.AJob(New APQUERY("DIAG:BATT?", AddressOf PollBatteryVoltageCallback))
        End If
        If PollStatOperEven = True Then
            apsincomm.AJob(New APQUERY("STAT:OPER?", AddressOf PollStatOperEvenCallback))
        End If
        If PollContTemp = True Then
            apsincomm.AJob(New APQUERY("mt/", AddressOf PollContTempCallback))
        End If
        If PollTaxValue = True Then
            apsincomm.AJob(New APQUERY("diag:att?", AddressOf PollTaxValueCallback))
        End If
        If PollAlcdacValue = True Then
            apsincomm.AJob(New APQUERY("alcdac/", AddressOf PollAlcdacValueCallback))
        End If
        If PollSweFreq = True Then
            apsincomm.AJob(New APQUERY("FREQ:MODE?", AddressOf PollSweFreqCallback))
        End If
        If PollSwePow = True Then
            apsincomm.AJob(New APQUERY("POW:MODE?", AddressOf PollSwePowCallback))
        End If
        ' This SWE:BLAN? reply feeds PollSweBlanCallback and sweBlanState. The unconditional
        ' SWE:BLAN? below feeds sweepBlankingCallback and sweep_blanking, a separate field and
        ' event.
        If PollSweBlan = True Then
            apsincomm.AJob(New APQUERY("SWE:BLAN?", AddressOf PollSweBlanCallback))
        End If

        ' From here on, queries are queued on every tick regardless of the Poll flags. This block
        ' covers reference output limits, span and centre, sweep and list settings, pulse, LFO,
        ' AM, trigger, output, chirp, modulation states and reference lock validity.
        apsincomm.AJob(New APQUERY("ROSC:OUTP:FREQ? MAX", AddressOf RefOutpFreqMaxCallback))
        apsincomm.AJob(New APQUERY("ROSC:OUTP:FREQ? MIN", AddressOf RefOutpFreqMinCallback))
        ' ROSC:OUTP:FREQ? can be sent twice in a tick, since PollRefFreq sends it as well. Each
        ' reply goes to a different callback, with its own field and event.
        apsincomm.AJob(New APQUERY("ROSC:OUTP:FREQ?", AddressOf RefOutpFreqCallback))

        If PollVarOutp = True Then
            apsincomm.AJob(New APQUERY("ROSC:EXT:VAR:FREQ?", AddressOf VarRefOutpFreqCallback))
        End If
        If PollLFOFreq = True Then
            apsincomm.AJob(New APQUERY("LFO:FREQ?", AddressOf lfoFreqCallback))
        End If

        apsincomm.AJob(New APQUERY("FREQ:SPAN?", AddressOf freqSpanCallback))
        apsincomm.AJob(New APQUERY("FREQ:CENT?", AddressOf freqCentreCallback))

        apsincomm.AJob(New APQUERY("FREQ:START?", AddressOf startFreqCallback))
        apsincomm.AJob(New APQUERY("FREQ:STOP?", AddressOf stopFreqCallback))
        apsincomm.AJob(New APQUERY("POW:START?", AddressOf startPowCallback))
        apsincomm.AJob(New APQUERY("POW:STOP?", AddressOf stopPowCallback))

        apsincomm.AJob(New APQUERY("SWE:POIN?", AddressOf sweepPointsCallback))
        apsincomm.AJob(New APQUERY("SWE:SPAC?", AddressOf sweepSpacingCallback))
        apsincomm.AJob(New APQUERY("SWE:COUN?", AddressOf sweepRepetitionsCallback))
        apsincomm.AJob(New APQUERY("SWE:DWEL?", AddressOf sweepDwellTimeCallback))
        apsincomm.AJob(New APQUERY("SWE:DEL?", AddressOf sweepDelayTimeCallback))
        apsincomm.AJob(New APQUERY("SWE:DIR?", AddressOf sweepDirectionCallback))
        apsincomm.AJob(New APQUERY("SWE:BLAN?", AddressOf sweepBlankingCallback))
        apsincomm.AJob(New APQUERY("SWE:DEL:AUTO?", AddressOf sweepDelayAutoCallback))
        apsincomm.AJob(New APQUERY("LIST:COUN?", AddressOf listRepetitionsCallback))

        apsincomm.AJob(New APQUERY("PULM:INT:PER?", AddressOf pulmIntPeriodCallback))
        apsincomm.AJob(New APQUERY("PULM:INT:WIDT?", AddressOf pulmIntPulseWidthCallback))

        apsincomm.AJob(New APQUERY("LFO:STAT?", AddressOf lfoStateCallback))
        apsincomm.AJob(New APQUERY("LFO:SOUR?", AddressOf lfoSourceCallback))

        ' AM:STAT? is sent twice per tick. This reply updates am_state, and the one further down
        ' updates am_mod_enabled.
        apsincomm.AJob(New APQUERY("AM:STAT?", AddressOf amStateCallback))

        apsincomm.AJob(New APQUERY("TRIG:OUTP:POL?", AddressOf trigOutpPolarityCallback))
        apsincomm.AJob(New APQUERY("OUTP:BLAN?", AddressOf outputBlankingCallback))
        apsincomm.AJob(New APQUERY("OUTP:OFF:MODE?", AddressOf outputOffModeCallback))


        apsincomm.AJob(New APQUERY("CHIR:TIME?", AddressOf chirpTimeCallback))
        apsincomm.AJob(New APQUERY("CHIR:PER?", AddressOf chirpRepetitionPeriodCallback))

        apsincomm.AJob(New APQUERY("PULM:STAT?", AddressOf pulseModStateCallback))
        apsincomm.AJob(New APQUERY("AM:STAT?", AddressOf amModStateCallback))
        apsincomm.AJob(New APQUERY("FM:STAT?", AddressOf fmModStateCallback))
        apsincomm.AJob(New APQUERY("PM:STAT?", AddressOf pmModStateCallback))
        ' The same FREQ:MODE? query serves as the chirp modulation state; chirpModStateCallback
        ' treats only the exact reply CHIR as enabled.
        apsincomm.AJob(New APQUERY("FREQ:MODE?", AddressOf chirpModStateCallback))
        apsincomm.AJob(New APQUERY("VOR?", AddressOf vorModStateCallback))
        apsincomm.AJob(New APQUERY("ILS:LOC?", AddressOf ilsLOCModStateCallback))
        apsincomm.AJob(New APQUERY("ILS:GS?", AddressOf ilsGSModStateCallback))
        apsincomm.AJob(New APQUERY("DME:STAT?", AddressOf dmeModStateCallback))
        apsincomm.AJob(New APQUERY("ROSC:LOCK:VALid?", AddressOf refLockValid_Callback))
        ' The four depth queries are sent once per request, because pollIlsVor is cleared as soon
        ' as they are queued.
        If pollIlsVor Then
            apsincomm.AJob(New APQUERY("ILS:LOC:AM0?", AddressOf ilsLocAm0DepthCallback))
            apsincomm.AJob(New APQUERY("ILS:LOC:AM1?", AddressOf ilsLocAm1DepthCallback))
            apsincomm.AJob(New APQUERY("ILS:GS:AM0?", AddressOf ilsGsAm0DepthCallback))
            apsincomm.AJob(New APQUERY("ILS:GS:AM1?", AddressOf ilsGsAm1DepthCallback))
            pollIlsVor = False
        End If


        ' Clearing SystErrCnt here restarts the index at which PollSystErrCallback writes into
        ' SystErr.
        If PollSystErr = True Then
            SystErrCnt = 0
            apsincomm.AJob(New APQUERY("SYST:ERR?", AddressOf PollSystErrCallback))
        End If
        ' Queued after every other query of the tick. Its callback ignores the reply and only sets
        ' firstReadCompleted, which ends the forced first-read events.
        apsincomm.AJob(New APQUERY("SYST:ERR:ALL?", AddressOf doNothingCallback))
    End Sub

    ''' <summary>
    ''' Any non-empty reply other than exactly 1 counts as an invalid lock, and an empty reply
    ''' leaves the field and event untouched.
    ''' </summary>
    Private Sub refLockValid_Callback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim state As Boolean = rcvStr = "1"
        If (state <> Me.ref_lock_valid) Or (Not firstReadCompleted) Then
            Me.ref_lock_valid = state
            RaiseEvent ref_lock_valid_changed(state)
        End If
    End Sub


    ''' <summary>
    ''' The modulation-state callbacks share one pattern. An empty reply is ignored, 1 means enabled
    ''' and any other text means disabled. The event fires on a change or while the first read is
    ''' incomplete.
    ''' </summary>
    Private Sub dmeModStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.dme_mod_enabled) Or (Not firstReadCompleted) Then
            Me.dme_mod_enabled = Val
            RaiseEvent dme_mod_enabled_changed(Val)
        End If
    End Sub
    Private Sub pulseModStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.pulse_mod_enabled) Or (Not firstReadCompleted) Then
            Me.pulse_mod_enabled = Val
            RaiseEvent pulse_mod_enabled_changed(Val)
        End If
    End Sub

    Private Sub amModStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.am_mod_enabled) Or (Not firstReadCompleted) Then
            Me.am_mod_enabled = Val
            RaiseEvent am_mod_enabled_changed(Val)
        End If
    End Sub

    Private Sub fmModStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)

        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.fm_mod_enabled) Or (Not firstReadCompleted) Then
            Me.fm_mod_enabled = Val
            RaiseEvent fm_mod_enabled_changed(Val)
        End If
    End Sub

    Private Sub pmModStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.pm_mod_enabled) Or (Not firstReadCompleted) Then
            Me.pm_mod_enabled = Val
            RaiseEvent pm_mod_enabled_changed(Val)
        End If
    End Sub

    ''' <summary>
    ''' For example, a FREQ:MODE? reply of SWE or CW yields False and only CHIR yields True,
    ''' independently of the PollSweFreqCallback reading of the same query.
    ''' </summary>
    Private Sub chirpModStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "CHIR"
        If (Val <> Me.chirp_mod_enabled) Or (Not firstReadCompleted) Then
            Me.chirp_mod_enabled = Val
            RaiseEvent chirp_mod_enabled_changed(Val)
        End If
    End Sub

    Private Sub vorModStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.vor_mod_enabled) Or (Not firstReadCompleted) Then
            Me.vor_mod_enabled = Val
            RaiseEvent vor_mod_enabled_changed(Val)
        End If
    End Sub
    ''' <summary>
    ''' The event carries the OR of both ILS flags, not this reply. For example, with GS already on,
    ''' LOC going from 1 to 0 still raises True.
    ''' </summary>
    Private Sub ilsLOCModStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.ils_loc_mod_enabled) Or (Not firstReadCompleted) Then
            Me.ils_loc_mod_enabled = Val
            Val = Me.ils_loc_mod_enabled Or Me.ils_gs_mod_enabled
            RaiseEvent ils_mod_enabled_changed(Val)
        End If
    End Sub
    Private Sub ilsGSModStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.ils_gs_mod_enabled) Or (Not firstReadCompleted) Then
            Me.ils_gs_mod_enabled = Val
            Val = Me.ils_loc_mod_enabled Or Me.ils_gs_mod_enabled
            RaiseEvent ils_mod_enabled_changed(Val)
        End If
    End Sub

    ''' <summary>
    ''' The reply is scaled by 1000, so 0.002 becomes 2. Unlike the repetition period, the Else
    ''' branch re-raises the stored value, so chirp_time_changed fires on every parsed reply,
    ''' changed or not.
    ''' </summary>
    Private Sub chirpTimeCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Double
        If Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Val = Val * 1000

            If (Val <> Me.chirp_time) Or (Not firstReadCompleted) Then
                Me.chirp_time = Val
                RaiseEvent chirp_time_changed(Val)
            Else
                RaiseEvent chirp_time_changed(Me.chirp_time)
            End If
        Else
            Console.WriteLine("TryParse Failed")
        End If
    End Sub
    ''' <summary>
    ''' Scaled by 1000 like chirp time, but raised only on a change or during the first read. A
    ''' reply that fails to parse leaves the field alone.
    ''' </summary>
    Private Sub chirpRepetitionPeriodCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Double
        If Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Val = Val * 1000

            If (Val <> Me.chirp_repetition_period) Or (Not firstReadCompleted) Then
                Me.chirp_repetition_period = Val
                RaiseEvent chirp_repetition_period_changed(Val)
            End If
        Else
            Console.WriteLine("TryParse Failed")
        End If
    End Sub
    ''' <summary>
    ''' The reply text is stored and compared verbatim, with no case or whitespace normalisation.
    ''' </summary>
    Private Sub outputOffModeCallback(ByVal status As ViStatus, ByVal rcvStr As String)

        If rcvStr = "" Then Exit Sub
        If (rcvStr <> output_off_mode) Or (Not firstReadCompleted) Then
            output_off_mode = rcvStr
            RaiseEvent output_off_mode_changed(rcvStr)
        End If

    End Sub
    Private Sub outputBlankingCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.output_blanking_state) Or (Not firstReadCompleted) Then
            Me.output_blanking_state = Val
            RaiseEvent output_blanking_changed(Val)
        End If
    End Sub


    ''' <summary>
    ''' The ILS depth callbacks raise their event on every non-empty reply, with no change check.
    ''' The second argument names the section the depth belongs to: gs or loc.
    ''' </summary>
    Private Sub ilsGsAm1DepthCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        ' A failed TryParse sets Val to 0, and that 0 is still stored and raised.
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        Me.ils_gs_am1_depth = Val
        RaiseEvent ils_gs_am1_depth_changed(Val, "gs")

    End Sub
    Private Sub ilsGsAm0DepthCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        Me.ils_gs_am0_depth = Val
        RaiseEvent ils_gs_am0_depth_changed(Val, "gs")
    End Sub
    Private Sub ilsLocAm1DepthCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        Me.ils_loc_am1_depth = Val
        RaiseEvent ils_loc_am1_depth_changed(Val, "loc")
    End Sub
    Private Sub ilsLocAm0DepthCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        Me.ils_loc_am0_depth = Val
        RaiseEvent ils_loc_am0_depth_changed(Val, "loc")
    End Sub

    Private Sub trigOutpPolarityCallback(ByVal status As ViStatus, ByVal rcvStr As String)

        If rcvStr = "" Then Exit Sub

        Dim Val As String = rcvStr
        If (Val <> Me.trig_outp_polarity_state) Or (Not firstReadCompleted) Then
            Me.trig_outp_polarity_state = Val
            RaiseEvent trig_outp_polarity_changed(Val)
        End If
    End Sub
    Private Sub amStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.am_state) Or (Not firstReadCompleted) Then
            Me.am_state = Val
            RaiseEvent am_state_changed(Val)
        End If
    End Sub

    ''' <summary>
    ''' True only when LFO:SOUR? answers exactly LFG; any other source reads as False.
    ''' </summary>
    Private Sub lfoSourceCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "LFG"
        If (Val <> Me.source_lfg) Or (Not firstReadCompleted) Then
            Me.source_lfg = Val
            RaiseEvent source_lfg_changed(Val)
        End If
    End Sub

    Private Sub lfoStateCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If (Val <> Me.lfo_state) Or (Not firstReadCompleted) Then
            Me.lfo_state = Val
            RaiseEvent lfo_state_changed(Val)
        End If
    End Sub

    Private Sub pulmIntPulseWidthCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        ' When TryParse fails Val is 0, so a malformed reply is treated as a width of 0 and raised
        ' if the stored width differs. Most numeric callbacks below share this behaviour.
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.pulm_pulse_width Or Not firstReadCompleted Then
            Me.pulm_pulse_width = Val
            RaiseEvent pulm_pulse_width_changed(Val)
        End If
    End Sub

    Private Sub pulmIntPeriodCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If

        If Val <> Me.pulm_int_period Or Not firstReadCompleted Then
            Me.pulm_int_period = Val
            RaiseEvent pulm_int_period_changed(Val)
        End If
    End Sub

    ''' <summary>
    ''' INF sets the infinite flag, and its event fires only on a transition, ignoring
    ''' firstReadCompleted. A number clears the flag and updates the count. For example, INF
    ''' followed by 5 raises list_points_infinite_changed(False) and then num_list_reps_changed(5).
    ''' </summary>
    Private Sub listRepetitionsCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        If rcvStr = "INF" Then
            If Me.list_count_infinite = False Then
                Me.list_count_infinite = True
                RaiseEvent list_points_infinite_changed(True)
            End If
        Else
            If Me.list_count_infinite = True Then
                Me.list_count_infinite = False
                RaiseEvent list_points_infinite_changed(False)
            End If
            ' Starting from the stored count means an unparseable reply leaves the count unchanged
            ' and raises nothing after the first read.
            Dim Val As Integer = Me.num_list_reps
            Try
                Val = Integer.Parse(rcvStr, CultureInfo.InvariantCulture)
            Catch
            End Try
            If Val <> Me.num_list_reps Or Not firstReadCompleted Then
                Me.num_list_reps = Val
                RaiseEvent num_list_reps_changed(Val)
            End If
        End If
    End Sub

    Private Sub sweepDelayAutoCallback(ByVal status As ViStatus, ByVal rcvStr As String)

        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = rcvStr = "1"
        If Val <> Me.sweep_delay_auto Or Not firstReadCompleted Then
            Me.sweep_delay_auto = Val
            RaiseEvent sweep_delay_auto_changed(Val)
        End If
    End Sub

    ''' <summary>
    ''' Any nonzero integer counts as blanking on; for example, 2 gives True. A non-numeric reply
    ''' keeps the previous state.
    ''' </summary>
    Private Sub sweepBlankingCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub
        Dim Val As Boolean = Me.sweep_blanking
        Try
            Val = Int32.Parse(rcvStr) <> 0
        Catch
        End Try
        If Val <> Me.sweep_blanking Or Not firstReadCompleted Then
            Me.sweep_blanking = Val
            RaiseEvent sweep_blanking_changed(Val)
        End If
    End Sub

    Private Sub sweepDirectionCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As String = rcvStr
        If (Val <> Me.sweep_direction) Or (Not firstReadCompleted) Then
            Me.sweep_direction = Val
            RaiseEvent sweep_direction_changed(Val)
        End If
    End Sub
    Private Sub sweepDwellTimeCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        ' For example, a reply of 0.015 is stored and raised as 15.
        If Val <> 0.0 Then Val = Val * 1000.0
        If Val <> Me.sweep_dwell_time Or Not firstReadCompleted Then
            Me.sweep_dwell_time = Val
            RaiseEvent sweep_dwell_time_changed(Val)
        End If
    End Sub

    Private Sub sweepDelayTimeCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> 0.0 Then Val = Val * 1000.0
        If Val <> Me.sweep_delay_time_ms Or Not firstReadCompleted Then
            Me.sweep_delay_time_ms = Val
            RaiseEvent sweep_delay_time_changed(Val)
        End If
    End Sub

    Private Sub sweepRepetitionsCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        If rcvStr = "INF" Then
            If Me.sweep_count_infinite = False Then
                Me.sweep_count_infinite = True
                RaiseEvent sweep_points_infinite_changed(True)
            End If
        Else
            If Me.sweep_count_infinite = True Then
                Me.sweep_count_infinite = False
                RaiseEvent sweep_points_infinite_changed(False)
            End If
            Dim Val As Integer = Me.num_sweep_reps
            Try
                Val = Integer.Parse(rcvStr, CultureInfo.InvariantCulture)
            Catch
            End Try
            If Val <> Me.num_sweep_reps Or Not firstReadCompleted Then
                Me.num_sweep_reps = Val
                RaiseEvent num_sweep_reps_changed(Val)
            End If
        End If
    End Sub

    Private Sub sweepSpacingCallback(ByVal status As ViStatus, ByVal rcvStr As String)

        If rcvStr = "" Then Exit Sub
        Dim Val As String = rcvStr
        If (Val <> Me.sweep_spacing) Or (Not firstReadCompleted) Then
            Me.sweep_spacing = Val
            RaiseEvent sweep_spacing_changed(Val)
        End If
    End Sub

    Private Sub sweepPointsCallback(ByVal status As ViStatus, ByVal rcvStr As String)

        If rcvStr = "" Then Exit Sub
        Dim Val As Integer
        ' NumberStyles.Any also accepts exponent forms, so a reply such as 1E2 parses as 100.
        If Not Integer.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If

        If Val <> Me.num_sweep_points Or Not firstReadCompleted Then
            Me.num_sweep_points = Val
            RaiseEvent num_sweep_points_changed(Val)
        End If
    End Sub
    Private Sub startPowCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.start_pow_dbm Or Not firstReadCompleted Then
            Me.start_pow_dbm = Val
            RaiseEvent start_pow_changed(Val)
        End If
    End Sub
    Private Sub stopPowCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.stop_pow_dbm Or Not firstReadCompleted Then
            Me.stop_pow_dbm = Val
            RaiseEvent stop_pow_changed(Val)
        End If
    End Sub
    Private Sub startFreqCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.start_freq_hz Or Not firstReadCompleted Then
            Me.start_freq_hz = Val
            RaiseEvent start_freq_changed(Val)
        End If

    End Sub
    Private Sub stopFreqCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.stop_freq_hz Or Not firstReadCompleted Then
            Me.stop_freq_hz = Val
            RaiseEvent stop_freq_changed(Val)
        End If

    End Sub
    ''' <summary>
    ''' For example, a reply of 2500000000 is cached as 2.5E9 and raised as 2500.
    ''' </summary>
    Private Sub freqSpanCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.freq_span_hz Or Not firstReadCompleted Then
            Me.freq_span_hz = Val
            RaiseEvent freq_span_changed(Val / 1000000)
        End If

    End Sub
    Private Sub freqCentreCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.freq_centre_hz Or Not firstReadCompleted Then
            Me.freq_centre_hz = Val
            RaiseEvent freq_cent_changed(Val / 1000000)
        End If

    End Sub
    ''' <summary>
    ''' Runs for the SYST:ERR:ALL? reply whatever its status or content, marking the end of the
    ''' first read.
    ''' </summary>
    Private Sub doNothingCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        firstReadCompleted = True
    End Sub

    Private Sub lfoFreqCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.lfo_freq_hz Or Not firstReadCompleted Then
            Me.lfo_freq_hz = Val
            RaiseEvent lfo_freq_changed(Val)
        End If
    End Sub
    ''' <summary>
    ''' For example, 10.5 is stored as 10 because VB rounds half to even, while ref_out_max_changed
    ''' receives 10.5. The comparison uses the stored Integer.
    ''' </summary>
    Private Sub RefOutpFreqMaxCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.ref_outp_mhz_max Or Not firstReadCompleted Then
            Me.ref_outp_mhz_max = Val
            RaiseEvent ref_out_max_changed(Val)
        End If
    End Sub
    Private Sub RefOutpFreqMinCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.ref_outp_mhz_min Or Not firstReadCompleted Then
            Me.ref_outp_mhz_min = Val
            RaiseEvent ref_out_min_changed(Val)
        End If
    End Sub
    Private Sub RefOutpFreqCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If rcvStr = "" Then Exit Sub

        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If

        If Val <> Me.ref_outp_mhz Or Not firstReadCompleted Then
            Me.ref_outp_mhz = Val
            RaiseEvent ref_out_changed(Val)
        End If

    End Sub

    ''' <summary>
    ''' The event carries the stored Integer divided by 1,000,000; for example, 10000000 is raised
    ''' as 10.
    ''' </summary>
    Private Sub VarRefOutpFreqCallback(ByVal status As ViStatus, ByVal rcvStr As String)

        If rcvStr = "" Then Exit Sub
        Dim Val As Double
        If Not Double.TryParse(rcvStr, NumberStyles.Any, CultureInfo.InvariantCulture, Val) Then
            Console.WriteLine("TryParse Failed")
        End If
        If Val <> Me.var_ref_outp_hz Or Not firstReadCompleted Then
            Me.var_ref_outp_hz = Val
            RaiseEvent var_ref_out_changed(Me.var_ref_outp_hz / 1000000)
        End If

    End Sub

    ''' <summary>
    ''' No value is cached, so every successful reply raises evTaxValue, with N/A for an empty
    ''' reply. A non-success status raises nothing.
    ''' </summary>
    Private Sub PollTaxValueCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If status = ViStatus.VI_SUCCESS Then
            If rcvStr <> "" Then
                RaiseEvent evTaxValue(rcvStr)
            Else
                RaiseEvent evTaxValue("N/A")
            End If
        End If
    End Sub

    Private Sub PollAlcdacValueCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        If status = ViStatus.VI_SUCCESS Then
            If rcvStr <> "" Then
                RaiseEvent evAlcdacValue(rcvStr)
            Else
                RaiseEvent evAlcdacValue("N/A")
            End If
        End If
    End Sub

    ''' <summary>
    ''' For example, temp_celsius=42.5/ splits at the equals sign, drops the slash and raises 42.50.
    ''' A reply with a different key raises N/A. If the key has no value part, the index error is
    ''' caught inside the Try, and 0.00 is raised.
    ''' </summary>
    Private Sub PollContTempCallback(ByVal status As ViStatus, ByVal rcvStr As String)

        If rcvStr = "" Then Exit Sub

        Dim parts As String() = rcvStr.Split("="c)
        If parts(0) = "temp_celsius" Then
            Dim temp As Double = 0
            Try
                temp = Double.Parse(parts(1).Replace("/", ""), CultureInfo.InvariantCulture)
            Catch ex As Exception
            End Try

            RaiseEvent evContTemp(temp.ToString("0.00"))
        Else
            RaiseEvent evContTemp("N/A")
        End If
    End Sub
    ''' <summary>
    ''' Integer.TryParse here uses the current culture. Non-integer replies change nothing. Integers
    ''' other than 0 and 1 keep the old state, but they still raise the event while InitRFState is
    ''' set.
    ''' </summary>
    Private Sub PollRFOnOffCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim RFOnOff_new As Boolean = RFState
        Dim i As Integer
        If Not Integer.TryParse(rcvStr, i) Then Exit Sub
        If i = 1 Then
            RFOnOff_new = True
        ElseIf i = 0 Then
            RFOnOff_new = False
        End If

        If RFOnOff_new <> RFState Or InitRFState Then
            RFState = RFOnOff_new
            RaiseEvent evRFOnOff(RFState)
            InitRFState = False
        End If
    End Sub

    ''' <summary>
    ''' The initial CInt(RFState) is always overwritten by i. A failed conversion leaves i at 0, so
    ''' a bad reply is reported as source 0.
    ''' </summary>
    Private Sub PollSourSelCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim NewSourSel As Integer = CInt(RFState)
        Dim i As Integer

        Try
            i = APConv.StrToI32(rcvStr)
        Catch ex As Exception

        End Try
        NewSourSel = i

        If NewSourSel <> SourSel Or InitSourSel Then
            SourSel = NewSourSel
            RaiseEvent evSourSel(SourSel)
            InitSourSel = False
        End If
    End Sub

    ''' <summary>
    ''' Any reply containing SWE counts as sweeping. The event fires only on a transition, with no
    ''' forced first read.
    ''' </summary>
    Private Sub PollSweFreqCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim state As Boolean = False
        If rcvStr.Contains("SWE") Then state = True
        If state <> SweFreqState Then
            SweFreqState = state
            RaiseEvent evSweFreq(SweFreqState)
        End If
    End Sub

    Private Sub PollSwePowCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim state As Boolean = False
        If rcvStr.Contains("SWE") Then
            state = True
        End If
        If state <> SwePowState Then
            SwePowState = state
            RaiseEvent evSwePow(SwePowState)
        End If
    End Sub

    ''' <summary>
    ''' A failed conversion leaves i at 0, and integers other than 1 also give False, so only 1
    ''' means blanking on.
    ''' </summary>
    Private Sub PollSweBlanCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim NewSweBlan As Boolean = False
        Dim i As Integer

        Try
            i = APConv.StrToI32(rcvStr)
        Catch ex As Exception

        End Try
        If i = 1 Then
            NewSweBlan = True
        ElseIf i = 0 Then
            NewSweBlan = False
        End If

        If NewSweBlan <> sweBlanState Or InitSweBlanState Then
            sweBlanState = NewSweBlan
            RaiseEvent evSweBlanOnOff(sweBlanState)
            InitSweBlanState = False
        End If

    End Sub

    ''' <summary>
    ''' Bit value 32 clear means the reference is locked. This callback updates RefState2 without
    ''' raising evRefLock2.
    ''' </summary>
    Private Sub PollQuesCondCallback2(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim RefState2_new As Boolean = RefState2
        Dim cond As Integer = 0
        Try
            cond = APConv.StrToI32(rcvStr)
        Catch ex As Exception
        End Try

        RefState2_new = (cond And 32) = 0

        If RefState2_new <> RefState2 Or InitQuesCond2 Then
            RefState2 = RefState2_new
        End If
        InitQuesCond2 = False

    End Sub

    ''' <summary>
    ''' For example, a condition of 168, which is 128 + 32 + 8, gives RefState False and QuesPow
    ''' True, and starts a modulation-condition query. A failed conversion reads as 0, which means
    ''' locked with no power flag. The lock events fire on every reply; evQuesPow fires only on a
    ''' change or while InitQuesCond is set.
    ''' </summary>
    Private Sub PollQuesCondCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim RefState_new As Boolean = RefState
        Dim QuesPow_new As Boolean = QuesPow

        Dim ques_cond As Integer = 0
        Try
            ques_cond = APConv.StrToI32(rcvStr)
        Catch ex As Exception
        End Try
        RefState_new = (ques_cond And 32) = 0
        QuesPow_new = (ques_cond And 8) <> 0
        ' Under PollRoscLockExtV, the lock bit is reported only through evRefLock2 and RefState is
        ' left alone.
        If PollQuesCond2 Or PollRoscLockExtV Then
            RefState2 = RefState_new
            RaiseEvent evRefLock2(RefState2)
        End If

        If Not PollRoscLockExtV Then
            RefState = RefState_new
            RaiseEvent evRefLock(RefState)
        End If
        If QuesPow_new <> QuesPow Or InitQuesCond Then
            QuesPow = QuesPow_new
            RaiseEvent evQuesPow(QuesPow)
        End If

        ' The If treats the masked Integer as a Boolean, so any nonzero result queues the
        ' follow-up query. Otherwise the modulation condition is fed 0 directly, which raises
        ' evQuesModCond(0) once if it was nonzero before.
        If ques_cond And 128 Then
            apsincomm.AJob(New APQUERY("STAT:QUES:MOD:COND?", AddressOf PollQuesModCondCallback))
        Else
            PollQuesModCondCallback(ViStatus.VI_SUCCESS, "0")
        End If
        InitQuesCond = False
    End Sub

    Private Sub PollQuesModCondCallback2(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim QuesModCond2_new As Integer = QuesModCond2
        Try
            QuesModCond2_new = APConv.StrToI32(rcvStr)
        Catch ex As Exception
        End Try
        If QuesModCond2_new <> QuesModCond2 Then
            QuesModCond2 = QuesModCond2_new
            RaiseEvent evQuesModCond2(QuesModCond2)
        End If

    End Sub
    ''' <summary>
    ''' A failed conversion keeps the previous value, and the event fires only when the value
    ''' changes.
    ''' </summary>
    Private Sub PollQuesModCondCallback(ByVal status As ViStatus, ByVal rcvStr As String)
        Dim QuesModCond_new As Integer = QuesModCond
        Try
            QuesModCond_new = APConv.StrToI32(rcvStr)
        Catch ex As Exception
        End Try
        If QuesModCond_new <> QuesModCond Then
            QuesModCond = QuesModCond_new
            RaiseEvent evQuesModCond(QuesModCond)
        End If
    End Sub

    ''' <summary>
    ''' -1.0 tells PollRefSourCallback2 that the frequency reply could not be converted.
    ''' </summary>
    Private Sub PollRefFreqCallback2(ByVal status As ViStatus, ByVal rcvBuf As String)

        Try
            RefFreqNew2 = APConv.StrToD(rcvBuf)
        Catch ex As Exception
            RefFreqNew2 = -1.0
        End Try

    End Sub

    Private Sub PollRefSourCallback2(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim newSour As String = rcvBuf

        If RefFreqNew2 = -1.0 Then RefFreqNew2 = RefFreq2

        If RefFreqNew2 <> RefFreq2 Or newSour <> RefSour2 Or InitRefFreq2 Then
            RefFreq2 = RefFreqNew2
            RefSour2 = newSour
            RaiseEvent evRefConfCh2(RefFreq2, RefSour2)
            InitRefFreq2 = False
        End If

    End Sub

    Private Sub PollRefFreqCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Try
            RefFreqNew = APConv.StrToD(rcvBuf)
        Catch ex As Exception
            RefFreqNew = -1.0
        End Try
    End Sub

    ''' <summary>
    ''' A -1.0 sentinel is replaced by the cached RefFreq, so a bad frequency reply can only trigger
    ''' the event through a source change or InitRefFreq.
    ''' </summary>
    Private Sub PollRefSourCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim newSour As String = rcvBuf

        If RefFreqNew = -1.0 Then RefFreqNew = RefFreq

        If RefFreqNew <> RefFreq Or newSour <> RefSour Or InitRefFreq Then
            RefFreq = RefFreqNew
            RefSour = newSour
            RaiseEvent evRefConfCh(RefFreq, RefSour)
            InitRefFreq = False
        End If
    End Sub

    ''' <summary>
    ''' Both 1 and ON count as enabled, and any other reply counts as disabled.
    ''' </summary>
    Private Sub Poll_ref_clk_out_callback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim _ref_clk_out As Boolean
        _ref_clk_out = (rcvBuf = "1") Or (rcvBuf = "ON")

        If _ref_clk_out <> ref_clk_out Or init_ref_clk_out Then
            ref_clk_out = _ref_clk_out
            RaiseEvent ev_ref_clk_out(ref_clk_out)
            init_ref_clk_out = False
        End If

    End Sub

    ''' <summary>
    ''' Unlike the reference input frequency, a failed conversion stores 10.0, which
    ''' PollRefOutCallback then treats as the reported frequency.
    ''' </summary>
    Private Sub PollRefOutFreqCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Try
            RefOutFreqNew = APConv.StrToD(rcvBuf)
        Catch ex As Exception
            RefOutFreqNew = 10.0
        End Try
    End Sub

    ''' <summary>
    ''' CDbl throws for non-numeric text, and the Catch then skips the whole update, so only numeric
    ''' ROSC:OUTP? replies are processed. A reply of -1 keeps the cached RefOut.
    ''' </summary>
    Private Sub PollRefOutCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Try
            Dim newSour As String = rcvBuf

            If CDbl(newSour) = -1.0 Then newSour = RefOut

            If RefOutFreqNew <> RefOutFreq Or newSour <> RefOut Or InitRefOutFreq Then
                RefOutFreq = RefOutFreqNew
                RefOut = newSour
                RaiseEvent evRefOutConfCh(RefOutFreq, RefOut)
                InitRefOutFreq = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A reply is accepted only if the status is success, it converts, and it lies between 1 and
    ''' 1E11. It is then compared as text with Freq, and dropped while a pause is pending.
    ''' </summary>
    Private Sub PollFreqCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim FreqD As Double

        If status = ViStatus.VI_SUCCESS Then
            Try
                FreqD = APConv.StrToD(rcvBuf)
            Catch ex As Exception
                status = ViStatus.VI_ERROR_SYSTEM_ERROR
            End Try
            ' For example, 0 or 2E11 is rejected, and so is a failed conversion, because FreqD
            ' then stays 0.
            If FreqD > 1.0E+11 Or FreqD < 1.0 Then
                status = ViStatus.VI_ERROR_SYSTEM_ERROR
            End If
            If status = ViStatus.VI_SUCCESS Then
                If (rcvBuf <> Freq Or InitFreq) And Not omitnext Then
                    Freq = rcvBuf
                    RaiseEvent evFreqCh(Freq)
                    InitFreq = False
                End If
            Else
            End If
        End If
    End Sub

    Private Sub PollFreqDual1Callback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim FreqD As Double

        If status = ViStatus.VI_SUCCESS Then
            Try
                FreqD = APConv.StrToD(rcvBuf)
            Catch ex As Exception
                status = ViStatus.VI_ERROR_SYSTEM_ERROR
            End Try
            If FreqD > 1.0E+11 Or FreqD < 1.0 Then
                status = ViStatus.VI_ERROR_SYSTEM_ERROR
            End If
            If status = ViStatus.VI_SUCCESS Then
                ' Both dual-frequency callbacks follow PollFreqCallback's range check and textual
                ' comparison, each with its own cached string but the shared InitFreq.
                If (rcvBuf <> FreqDual1 Or InitFreq) And Not omitnext Then
                    FreqDual1 = rcvBuf
                    RaiseEvent evFreqDual1Ch(FreqDual1)
                    InitFreq = False
                End If
            Else
            End If
        End If
    End Sub

    Private Sub PollFreqDual2Callback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim FreqD As Double

        If status = ViStatus.VI_SUCCESS Then
            Try
                FreqD = APConv.StrToD(rcvBuf)
            Catch ex As Exception
                status = ViStatus.VI_ERROR_SYSTEM_ERROR
            End Try
            If FreqD > 1.0E+11 Or FreqD < 1.0 Then
                status = ViStatus.VI_ERROR_SYSTEM_ERROR
            End If
            If status = ViStatus.VI_SUCCESS Then
                If (rcvBuf <> FreqDual2 Or InitFreq) And Not omitnext Then
                    FreqDual2 = rcvBuf
                    RaiseEvent evFreqDual2Ch(FreqDual2)
                    InitFreq = False
                End If
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts radians to degrees; for example, 3.14159265 becomes about 180. Change detection
    ''' compares the raw reply text, there is no Init flag, and replies are dropped while a pause is
    ''' pending.
    ''' </summary>
    Private Sub PollPhaseCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim phaseDouble As Double
        If status = ViStatus.VI_SUCCESS Then
            Try
                phaseDouble = APConv.StrToD(rcvBuf) / Math.PI * 180.0
            Catch ex As Exception
                status = ViStatus.VI_ERROR_SYSTEM_ERROR
            End Try
            If status = ViStatus.VI_SUCCESS Then
                If rcvBuf <> PhaseStd And Not omitnext Then
                    PhaseStd = rcvBuf
                    RaiseEvent evPhaseCh(APConv.ToStr(phaseDouble))
                End If
            Else
            End If
        End If
    End Sub

    Private Sub PollPhaseDual1Callback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim phaseDouble As Double
        If status = ViStatus.VI_SUCCESS Then
            Try
                phaseDouble = APConv.StrToD(rcvBuf) / Math.PI * 180.0
            Catch ex As Exception
                status = ViStatus.VI_ERROR_SYSTEM_ERROR
            End Try
            If status = ViStatus.VI_SUCCESS Then
                If rcvBuf <> PhaseDual1 And Not omitnext Then
                    PhaseDual1 = rcvBuf
                    RaiseEvent evPhaseDual1Ch(APConv.ToStr(phaseDouble))
                End If
            Else
            End If
        End If
    End Sub

    Private Sub PollPhaseDual2Callback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim phaseDouble As Double
        If status = ViStatus.VI_SUCCESS Then
            Try
                phaseDouble = APConv.StrToD(rcvBuf) / Math.PI * 180.0
            Catch ex As Exception
                status = ViStatus.VI_ERROR_SYSTEM_ERROR
            End Try
            If status = ViStatus.VI_SUCCESS Then
                If rcvBuf <> PhaseDual2 And Not omitnext Then
                    PhaseDual2 = rcvBuf
                    RaiseEvent evPhaseDual2Ch(APConv.ToStr(phaseDouble))
                End If
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' A failed conversion falls back to the cached power, so it raises an event only if InitPow is
    ''' set and no pause is pending.
    ''' </summary>
    Private Sub PollPowCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim PowD As Double

        If status = ViStatus.VI_SUCCESS Then
            PowD = Me.Pow
            Try
                PowD = APConv.StrToD(rcvBuf)
            Catch ex As Exception
                PowD = Me.Pow
            End Try
            If (PowD <> Me.Pow Or InitPow) And Not omitnext Then
                Me.Pow = PowD
                RaiseEvent evPowCh(Me.Pow)
                InitPow = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' A failed conversion keeps the cached value, and the event fires only on an actual change.
    ''' </summary>
    Private Sub PollADCValCallback(ByVal status As ViStatus, ByVal rcvBuf As String)

        If status = ViStatus.VI_SUCCESS Then
            Dim val As Integer = Me.ADCVal
            Try
                val = APConv.StrToI32(rcvBuf)
            Catch ex As Exception
                val = Me.ADCVal
            End Try
            If val <> Me.ADCVal Then
                Me.ADCVal = val
                RaiseEvent evADCVal(ADCVal)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unlike the ADC value, a failed conversion yields 0.0, which is stored and raised if the
    ''' cached voltage differs.
    ''' </summary>
    Private Sub PollBatteryVoltageCallback(ByVal status As ViStatus, ByVal rcvBuf As String)

        If status = ViStatus.VI_SUCCESS Then
            Dim val As Double = Me.BatteryVoltage
            Try
                val = APConv.StrToD(rcvBuf)
            Catch ex As Exception
                val = 0.0
            End Try
            If val <> Me.BatteryVoltage Then
                Me.BatteryVoltage = val
                RaiseEvent evBatteryVoltageChanged(BatteryVoltage)
            End If

        End If
    End Sub
    ''' <summary>
    ''' The delegate is stored before the flag is set, so the first STAT:OPER? reply already finds
    ''' it.
    ''' </summary>
    Public Sub StartPollStatOperEven(ByVal StatOperCallback As StatOperCallbackDel)
        Me.StatOperCallback = StatOperCallback
        Me.PollStatOperEven = True

    End Sub
    Public Sub StopPollStatOperEven()
        PollStatOperEven = False
    End Sub

    ''' <summary>
    ''' A failed conversion reads as 0, and a zero register value never reaches the delegate.
    ''' </summary>
    Private Sub PollStatOperEvenCallback(ByVal status As ViStatus, ByVal rcvbuf As String)

        If PollStatOperEven = True And status = ViStatus.VI_SUCCESS Then
            Dim val As Integer
            Try
                val = APConv.StrToI32(rcvbuf)
            Catch ex As Exception
                val = 0
            End Try
            StatOperEven = CInt(val)
            If StatOperEven <> 0 Then
                If StatOperCallback IsNot Nothing Then
                    StatOperCallback.Invoke(StatOperEven)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each nonzero error is appended and another SYST:ERR? is queued. The first reply whose error
    ''' number is 0 hands the collected array to evSystErr. For example, replies -113, -222 and 0
    ''' produce one event with two entries. An unparseable number is read as 0 and ends the chain.
    ''' </summary>
    Private Sub PollSystErrCallback(ByVal status As ViStatus, ByVal rcvBuf As String)

        If status = ViStatus.VI_SUCCESS Then
            Dim ssplit() As String = rcvBuf.Split(",")
            Dim SystErrNum As Integer
            Try
                SystErrNum = APConv.StrToI32(ssplit(0))
            Catch ex As Exception
                SystErrNum = 0
            End Try

            If SystErrNum <> 0 Then
                If SystErr Is Nothing Then
                    ReDim SystErr(0)
                    SystErr(0) = String.Copy(rcvBuf)
                Else
                    ' ReDim Preserve with the current Length as the upper bound grows the array by
                    ' one slot, and SystErrCnt indexes that new slot.
                    ReDim Preserve SystErr(SystErr.Length)
                    SystErr(SystErrCnt) = String.Copy(rcvBuf)
                End If
                SystErrCnt += 1
                apsincomm.AJob(New APQUERY("SYST:ERR?", AddressOf PollSystErrCallback))
            Else
                If SystErr IsNot Nothing Then
                    RaiseEvent evSystErr(SystErr)
                    SystErr = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsMsg on My.Forms.ElbeNo decides the match: EXT gives True and INT gives False, while
    ''' anything else keeps the previous source.
    ''' </summary>
    Private Sub PollFMCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim NewFMSour As Boolean = FMSour

        If My.Forms.ElbeNo.IsMsg(rcvBuf, "EXT") Then
            NewFMSour = True
        ElseIf My.Forms.ElbeNo.IsMsg(rcvBuf, "INT") Then
            NewFMSour = False
        End If

        If NewFMSour <> FMSour Then
            FMSour = NewFMSour
            RaiseEvent evFMPMSour(FMSour)
        End If
    End Sub

    Private Sub PollPMCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        Dim NewPMSour As Boolean = PMSour

        If My.Forms.ElbeNo.IsMsg(rcvBuf, "EXT") Then
            NewPMSour = True
        ElseIf My.Forms.ElbeNo.IsMsg(rcvBuf, "INT") Then
            NewPMSour = False
        End If

        ' PM uses the same evFMPMSour event as FM, so a handler cannot tell from the event alone
        ' which source changed.
        If NewPMSour <> PMSour Then
            PMSour = NewPMSour
            RaiseEvent evFMPMSour(PMSour)
        End If

    End Sub

End Class
