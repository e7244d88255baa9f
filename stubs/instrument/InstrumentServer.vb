' Plain stand-in for the signal generator, for trying and testing the GUI (not a rebuilt
' instrument).  It listens on 127.0.0.1, keeps every setting it is sent (SCPI headers in short or
' long form, per channel) and answers each query from what it keeps; starting values, identity and
' limits come from defaults.txt beside it (and from the defaults.txt of a data folder given to it,
' which holds only the values that differ), DIAG:CONF? sends HW_options_configuration.xml beside
' it, and blocks sent to it are kept and sent back when asked.  Protocol: shared/notes/protocol.md.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Public Class InstrumentServer
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Shared ReadOnly NumUnit As New Regex("^([+-]?(?:\d+\.?\d*|\.\d+)(?:[eE][+-]?\d+)?)\s*([A-Za-z]*)$")
    Private Shared ReadOnly Units As New Dictionary(Of String, Double) From {
        {"HZ", 1}, {"KHZ", 1000.0}, {"MHZ", 1000000.0}, {"GHZ", 1000000000.0},
        {"S", 1}, {"MS", 0.001}, {"US", 0.000001}, {"NS", 0.000000001},
        {"DEG", Math.PI / 180}, {"RAD", 1}, {"PCT", 0.01}}
    ' Headers that name the same setting (protocol §3.3), after normalisation to short form.
    Private Shared ReadOnly Aliases As New Dictionary(Of String, String) From {
        {"PHAS", "PHAS:ADJ"}, {"OUTP", "OUTP:STAT"}, {"STAT:OPER", "STAT:OPER:EVEN"},
        {"CHIR:REP", "CHIR:PER"}, {"ROSC:EXT:FREQ:JUMP", "ROSC:EXT:FREQ"}, {"FREQ:CW", "FREQ"},
        {"FREQ:FIX", "FREQ"}, {"POW:LEV", "POW"}, {"*TRG", "TRIG"}}
    Private Shared ReadOnly GlobalRoots As String() = {"SYST", "STAT", "DIAG", "INIT", "TRIG", "ABOR", "LFO", "SEL"}
    ' Queries whose reply is a block (§7.1); the value names the block kept for them.
    Private Shared ReadOnly BlockReads As New Dictionary(Of String, String) From {
        {"DIAG:CONF", ""}, {"DIAG:TEST:REP", ""}, {"MEM:FILE:LIST:READ", ""}, {"lstg/", ""},
        {"DIAG:CAL:READ", "DIAG:CAL:WRIT"}, {"flutrd/", "DIAG:LUT:WRIT"}, {"diod", "diod"}}

    Private ReadOnly _port As Integer
    Private ReadOnly _channels As Integer
    Private Shared ReadOnly Here As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
    Private ReadOnly _sync As New Object
    Private ReadOnly _log As New List(Of String)
    Private ReadOnly _clients As New List(Of TcpClient)
    Private _listener As TcpListener
    Private _running As Boolean

    Private ReadOnly _defaults As New Dictionary(Of String, String)   ' "HEADER", "HEADER?", "HEADER? PARAM"
    Private ReadOnly _store As New Dictionary(Of String, String)      ' "<channel>|HEADER", channel 0 = global
    Private ReadOnly _blocks As New Dictionary(Of String, Byte())     ' blocks, by the command they followed
    Private ReadOnly _ramLists As New Dictionary(Of Integer, Byte())  ' RAM list per channel
    Private ReadOnly _listNames As New List(Of String)                ' stored lists, in order
    Private ReadOnly _lists As New Dictionary(Of String, Byte())
    Private ReadOnly _slots As New Dictionary(Of Integer, Dictionary(Of String, String))
    Private ReadOnly _sweepEnd As DateTime()                           ' per channel; MinValue = idle
    Private _armed As Boolean
    Private _selected As Integer = 1
    Private _operEvent As Integer
    Private ReadOnly _local As New Session

    ''' <summary>Raised for every line (and block) received, on the connection's thread.</summary>
    Public Event LineReceived(line As String)

    ''' <summary>Factor on simulated sweep durations (0.01 = a hundred times faster, 0 = instant).</summary>
    Public Property SweepTimeScale As Double = 1.0

    Private Class Session
        ''' <summary>
        ''' This list grows without bound; an SCPI error queue has a fixed length and replaces its
        ''' last entry with -350 "Queue overflow" when full.
        ''' </summary>
        Public Errors As New List(Of String)
        Public OneShot As String
        Public LastCommand As Unit
        Public CatalogIndex As Integer
    End Class

    Private Class Unit
        Public Header As String = ""   ' short form, aliases applied, without SOUR prefix and "?"
        Public Query As Boolean
        Public Channel As Integer      ' 0 = global, 1..N, -1 = suffix out of range
        Public Param As String = ""
        Public IsPrivate As Boolean
    End Class

    Public Sub New(port As Integer, Optional channels As Integer = 1, Optional dataFolder As String = Nothing)
        _port = port
        _channels = Math.Max(1, channels)
        ReDim _sweepEnd(_channels)
        Dim lines = File.ReadAllLines(Path.Combine(Here, "defaults.txt"))
        If dataFolder IsNot Nothing Then lines = lines.Concat(File.ReadAllLines(Path.Combine(dataFolder, "defaults.txt"))).ToArray()
        For Each raw In lines
            Dim line = raw.Trim()
            Dim eq = line.IndexOf("="c)
            If line = "" OrElse line.StartsWith("#") OrElse eq <= 0 Then Continue For
            Dim u = ParseUnit(line.Substring(0, eq).Trim(), Nothing)
            _defaults(DefKey(u)) = line.Substring(eq + 1).Trim()
        Next
    End Sub

    ' ------------------------------------------------------------------ public API for tests

    ''' <summary>The data folder of a dual-source unit (its serial number and clock in/out), shipped as dual/.</summary>
    Public Shared ReadOnly Property DualDataFolder As String
        Get
            Return Path.Combine(Here, "dual")
        End Get
    End Property

    Public ReadOnly Property Channels As Integer
        Get
            Return _channels
        End Get
    End Property

    ''' <summary>The port listened on (the real one when 0 was given).</summary>
    Public ReadOnly Property Port As Integer
        Get
            If _listener Is Nothing Then Return _port
            Return CType(_listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    ''' <summary>A copy of every line received so far (blocks appear as "#block &lt;n&gt; bytes").</summary>
    Public ReadOnly Property Log As String()
        Get
            SyncLock _log
                Return _log.ToArray()
            End SyncLock
        End Get
    End Property

    Public Sub ClearLog()
        SyncLock _log
            _log.Clear()
        End SyncLock
    End Sub

    ''' <summary>The kept value of a setting, e.g. GetSetting("FREQ:START", 2) or GetSetting("SOUR2:FREQ");
    ''' the starting value if never set; Nothing if unknown.  Channel 0 = the selected channel.</summary>
    Public Function GetSetting(header As String, Optional channel As Integer = 0) As String
        SyncLock _sync
            Dim u = ParseUnit(header.TrimEnd("?"c), Nothing)
            If channel > 0 AndAlso u.Channel > 0 Then u.Channel = channel
            Return Lookup(u)
        End SyncLock
    End Function

    ''' <summary>Sets a value as the command "header value" would, e.g. SetSetting("STAT:QUES:COND", "8").</summary>
    Public Sub SetSetting(header As String, value As String, Optional channel As Integer = 0)
        SyncLock _sync
            Dim u = ParseUnit(header & " " & value, Nothing)
            If channel > 0 AndAlso u.Channel > 0 Then u.Channel = channel
            Apply(_local, u)
        End SyncLock
    End Sub

    ''' <summary>Handles one message as if received; returns the reply line (Nothing for commands).</summary>
    Public Function Execute(message As String) As String
        Dim r = Handle(_local, message)
        If TypeOf r Is Byte() Then Return Encoding.UTF8.GetString(Frame(CType(r, Byte())))
        Return CType(r, String)
    End Function

    ''' <summary>A block kept under the command it followed (e.g. "DIAG:CAL:WRITE"), or Nothing.</summary>
    Public Function GetBlock(command As String) As Byte()
        SyncLock _sync
            Dim u = ParseUnit(command, Nothing)
            Dim b As Byte() = Nothing
            _blocks.TryGetValue(u.Header, b)
            Return b
        End SyncLock
    End Function

    Public Sub Start()
        _listener = New TcpListener(IPAddress.Loopback, _port)
        _listener.Start()
        _running = True
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True, .Name = "instrument accept"}
        t.Start()
    End Sub

    Public Sub [Stop]()
        _running = False
        If _listener IsNot Nothing Then _listener.Stop()
        SyncLock _clients
            For Each c In _clients
                c.Close()
            Next
            _clients.Clear()
        End SyncLock
    End Sub

    ' ------------------------------------------------------------------ transport (§3.1, §3.2, §7.1)

    Private Sub AcceptLoop()
        While _running
            Dim client As TcpClient
            Try
                client = _listener.AcceptTcpClient()
            Catch ex As Exception
                Exit While
            End Try
            client.NoDelay = True
            SyncLock _clients
                _clients.Add(client)
            End SyncLock
            Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True, .Name = "instrument connection"}
            t.Start()
        End While
    End Sub

    Private Sub Serve(client As TcpClient)
        Dim s As New Session
        Try
            Using client
                Dim st = client.GetStream()
                Dim r As New Reader(st)
                Dim line As New List(Of Byte)
                Do
                    Dim b = r.ReadByte()
                    If b < 0 Then Exit Do
                    If b = AscW("#"c) AndAlso line.Count = 0 Then
                        Dim d = r.ReadByte() - AscW("0"c)
                        If d < 0 OrElse d > 9 Then      ' not a block: plain text after all
                            line.Add(CByte(b))
                            If d + AscW("0"c) >= 0 Then r.Unread()
                            Continue Do
                        End If
                        Dim data As New List(Of Byte)
                        If d = 0 Then          ' indefinite block: up to the next LF
                            Do
                                Dim c = r.ReadByte()
                                If c < 0 OrElse c = 10 Then Exit Do
                                data.Add(CByte(c))
                            Loop
                        Else
                            Dim len = CInt(Encoding.ASCII.GetString(r.ReadBytes(d)))
                            data.AddRange(r.ReadBytes(len))
                        End If
                        AddLog("#block " & data.Count & " bytes")
                        SyncLock _sync
                            OnBlock(s, data.ToArray())
                        End SyncLock
                        Continue Do                ' the LF after the block makes an empty message
                    End If
                    If b <> 10 Then
                        If b <> 13 Then line.Add(CByte(b))
                        Continue Do
                    End If
                    Dim text = Encoding.UTF8.GetString(line.ToArray())
                    line.Clear()
                    If text.Trim() = "" Then Continue Do
                    AddLog(text)
                    Dim reply = Handle(s, text)
                    Dim bytes As Byte() = Nothing
                    If TypeOf reply Is Byte() Then
                        bytes = Frame(CType(reply, Byte()))
                    ElseIf reply IsNot Nothing Then
                        bytes = Encoding.UTF8.GetBytes(CStr(reply) & vbLf)
                    End If
                    If bytes IsNot Nothing Then st.Write(bytes, 0, bytes.Length)
                Loop
            End Using
        Catch ex As Exception                   ' connection closed or reset: just end it
        Finally
            SyncLock _clients
                _clients.Remove(client)
            End SyncLock
        End Try
    End Sub

    Private Class Reader
        Private ReadOnly _st As Stream
        Private ReadOnly _buf(65535) As Byte
        Private _n, _i As Integer
        Public Sub New(st As Stream)
            _st = st
        End Sub
        Public Function ReadByte() As Integer
            If _i >= _n Then
                _n = _st.Read(_buf, 0, _buf.Length)
                _i = 0
                If _n <= 0 Then Return -1
            End If
            _i += 1
            Return _buf(_i - 1)
        End Function
        Public Sub Unread()                     ' gives back the byte just read
            _i -= 1
        End Sub
        Public Function ReadBytes(count As Integer) As Byte()
            Dim res(count - 1) As Byte
            Dim got = 0
            While got < count
                If _i >= _n Then
                    _n = _st.Read(_buf, 0, _buf.Length)
                    _i = 0
                    If _n <= 0 Then Throw New EndOfStreamException()
                End If
                Dim k = Math.Min(count - got, _n - _i)
                Array.Copy(_buf, _i, res, got, k)
                _i += k
                got += k
            End While
            Return res
        End Function
    End Class

    ''' <summary>IEEE 488.2 definite-length block "#&lt;d&gt;&lt;len&gt;&lt;payload&gt;" plus LF.</summary>
    Private Shared Function Frame(payload As Byte()) As Byte()
        Dim len = payload.Length.ToString(Inv)
        Dim head = Encoding.ASCII.GetBytes("#" & len.Length & len)
        Dim res(head.Length + payload.Length) As Byte
        head.CopyTo(res, 0)
        payload.CopyTo(res, head.Length)
        res(res.Length - 1) = 10
        Return res
    End Function

    Private Sub AddLog(text As String)
        SyncLock _log
            _log.Add(text)
        End SyncLock
        RaiseEvent LineReceived(text)
    End Sub

    ' ------------------------------------------------------------------ parser (§3.3, §3.4, §4.18)

    Private Shared Function ShortForm(m As String) As String
        ' Any mnemonic longer than four letters is cut to its short form, so a partial or misspelt
        ' long form such as FREQU is taken as FREQ; SCPI accepts only the exact short or long form
        ' and reports -113 for anything else.
        If m.Length <= 4 Then Return m
        Return If("AEIOU".IndexOf(m(3)) >= 0, m.Substring(0, 3), m.Substring(0, 4))
    End Function

    ''' <summary>Parses one program unit; path carries the compound-header parent between units.</summary>
    Private Function ParseUnit(text As String, ByRef path As List(Of String)) As Unit
        Dim u As New Unit
        Dim sp = text.IndexOfAny({" "c, ControlChars.Tab})
        Dim head = If(sp < 0, text, text.Substring(0, sp))
        u.Param = If(sp < 0, "", text.Substring(sp + 1).Trim())
        If head.Contains("/") OrElse head.Contains("=") OrElse head.ToUpperInvariant() = "DIOD" Then
            Dim eq = text.IndexOf("="c)        ' private token: literal, no normalisation
            u.IsPrivate = True
            u.Header = If(eq < 0, text, text.Substring(0, eq)).Trim().ToLowerInvariant()
            u.Param = If(eq < 0, "", text.Substring(eq + 1).Trim().TrimEnd("/"c))
            u.Query = eq < 0 AndAlso u.Header <> "tcas/"
            Return u
        End If
        u.Query = head.EndsWith("?")
        head = head.TrimEnd("?"c).ToUpperInvariant()
        Dim common = Regex.Match(head, "^(?:(\*[A-Z]+)|:?(SDS))(\d*)$")
        If common.Success Then              ' *SAV3, *RCL 2, SDS12: common commands keep the path
            u.Header = If(common.Groups(1).Success, common.Groups(1).Value, "*SDS")
            If u.Param = "" Then u.Param = common.Groups(3).Value
            If Aliases.ContainsKey(u.Header) Then u.Header = Aliases(u.Header)
            Return u
        End If
        Dim parts As New List(Of String)(head.TrimStart(":"c).Split(":"c))
        ' Compound rule: relative to the previous unit's parent, unless it names the same root
        ' again (lenient: "FREQ:STAR?;FREQ:STOP?" from the interactive dialog).
        If Not head.StartsWith(":") AndAlso path IsNot Nothing AndAlso path.Count > 0 AndAlso
           ShortForm(path(0).TrimEnd("0123456789".ToCharArray())) <> ShortForm(parts(0).TrimEnd("0123456789".ToCharArray())) Then
            parts.InsertRange(0, path)
        End If
        path = parts.Take(parts.Count - 1).ToList()
        Dim chan = -2
        Dim m = Regex.Match(parts(0), "^([A-Z]+)(\d*)$")
        If m.Success AndAlso {"SOUR", "OUTP", "MEM"}.Contains(ShortForm(m.Groups(1).Value)) Then
            chan = If(m.Groups(2).Value = "", 0, Integer.Parse(m.Groups(2).Value, Inv))
            parts(0) = ShortForm(m.Groups(1).Value)
        End If
        If parts(0) = "SOUR" AndAlso parts.Count > 1 Then parts.RemoveAt(0)
        u.Header = String.Join(":", parts.Select(AddressOf ShortForm))
        If Aliases.ContainsKey(u.Header) Then u.Header = Aliases(u.Header)
        If chan > _channels Then
            u.Channel = -1
        ElseIf chan > 0 Then
            u.Channel = chan
        Else
            Dim isGlobal = GlobalRoots.Contains(u.Header.Split(":"c)(0)) OrElse u.Header = "FCP:MODE"
            u.Channel = If(isGlobal, 0, _selected)
        End If
        Return u
    End Function

    Private Shared Function DefKey(u As Unit) As String
        Return u.Header & If(u.Query, "?", "") & If(u.Param <> "", " " & u.Param.ToUpperInvariant(), "")
    End Function

    ''' <summary>Splits at sep outside "…" and '…' quotes.</summary>
    Private Shared Function SplitOutsideQuotes(text As String, sep As Char) As List(Of String)
        Dim res As New List(Of String)
        Dim q As Char = Nothing, start = 0
        For i = 0 To text.Length - 1
            Dim c = text(i)
            If q <> Nothing Then
                If c = q Then q = Nothing
            ElseIf c = """"c OrElse c = "'"c Then
                q = c
            ElseIf c = sep Then
                res.Add(text.Substring(start, i - start))
                start = i + 1
            End If
        Next
        res.Add(text.Substring(start))
        Return res
    End Function

    Private Shared Function Unquote(s As String) As String
        s = s.Trim()
        If s.Length >= 2 AndAlso (s(0) = """"c OrElse s(0) = "'"c) AndAlso s(s.Length - 1) = s(0) Then
            Return s.Substring(1, s.Length - 2).Replace(New String(s(0), 2), s(0))
        End If
        Return s
    End Function

    ''' <summary>The text kept for a set: units converted (Hz, s, rad, fraction), ON/OFF as 1/0
    ''' (unless the starting value is not a number), character data upper-case, strings as sent.</summary>
    Private Function ConvertParam(u As Unit) As String
        Dim d As String = Nothing, x As Double
        Dim textual = _defaults.TryGetValue(u.Header, d) AndAlso d <> "" AndAlso
                      Not Double.TryParse(d, NumberStyles.Float, Inv, x)
        Dim items As New List(Of String)
        For Each raw In SplitOutsideQuotes(u.Param, ","c)
            Dim item = raw.Trim()
            Dim m = NumUnit.Match(item)
            If item.StartsWith("""") OrElse item.StartsWith("'") Then
                items.Add(item)
            ElseIf m.Success AndAlso Units.ContainsKey(m.Groups(2).Value.ToUpperInvariant()) Then
                Dim v = Double.Parse(m.Groups(1).Value, NumberStyles.Float, Inv) * Units(m.Groups(2).Value.ToUpperInvariant())
                items.Add(v.ToString("R", Inv))
            ElseIf Not textual AndAlso (item.ToUpperInvariant() = "ON" OrElse item.ToUpperInvariant() = "OFF") Then
                items.Add(If(item.ToUpperInvariant() = "ON", "1", "0"))
            Else
                ' MIN, MAX, DEF and numbers without a unit are kept as the text sent, so "FREQ
                ' 1e6" reads back as 1E6 and "FREQ MAX" as MAX; an SCPI instrument sets the
                ' numeric limit or default and answers in its own number format.
                items.Add(item.ToUpperInvariant())
            End If
        Next
        Return String.Join(",", items)
    End Function

    ' ------------------------------------------------------------------ messages

    ''' <summary>One message: returns a reply line (String), a block (Byte()) or Nothing.</summary>
    Private Function Handle(s As Session, message As String) As Object
        SyncLock _sync
            UpdateSweeps()
            Dim replies As New List(Of String)
            Dim block As Byte() = Nothing
            Dim path As List(Of String) = Nothing
            For Each raw In SplitOutsideQuotes(message, ";"c)
                Dim text = raw.Trim()
                If text = "" Then Continue For
                Dim u As New Unit With {.Query = text.Contains("?")}
                Try
                    u = ParseUnit(text, path)
                    If u.Channel = -1 Then
                        s.Errors.Add("-114,""Header suffix out of range""")
                        If u.Query Then replies.Add("")
                    ElseIf u.Query Then
                        Dim r = Answer(s, u)
                        If TypeOf r Is Byte() Then block = CType(r, Byte()) Else replies.Add(CStr(r))
                    Else
                        Apply(s, u)
                        s.LastCommand = u
                    End If
                Catch ex As Exception               ' a stand-in never leaves a query unanswered
                    s.Errors.Add("-100,""Command error""")
                    If u.Query Then replies.Add("")
                End Try
            Next
            If block IsNot Nothing Then Return block
            If replies.Count = 0 Then Return Nothing
            Return String.Join(";", replies)
        End SyncLock
    End Function

    ''' <summary>Kept value, else starting value / fixed reply / limit from defaults.txt; Nothing if unknown.</summary>
    Private Function Lookup(u As Unit) As String
        Dim v As String = Nothing
        Dim key = u.Channel & "|" & u.Header
        If u.Param <> "" Then
            Dim p = "? " & u.Param.ToUpperInvariant()
            If _store.TryGetValue(key & p, v) OrElse _defaults.TryGetValue(u.Header & p, v) Then Return v
        End If
        If _store.TryGetValue(key, v) OrElse _defaults.TryGetValue(u.Header, v) OrElse
           _defaults.TryGetValue(u.Header & "?", v) Then Return v
        Return Nothing
    End Function

    Private Function Answer(s As Session, u As Unit) As Object
        Dim p = Unquote(u.Param).ToUpperInvariant()
        If BlockReads.ContainsKey(u.Header) Then Return BlockAnswer(s, u)
        Select Case u.Header
            Case "*IDN"
                Dim f = _defaults("*IDN?").Split(","c)
                If f.Length > 2 Then f(2) = UnitSerial()
                Return String.Join(",", f)
            ' This answers 1 at once, even while a simulated sweep is still running; IEEE 488.2
            ' *OPC? replies only after all pending operations have completed.
            Case "*OPC"
                Return "1"
            Case "SYST:ERR"
                If s.Errors.Count = 0 Then Return "0,""No error"""
                Dim e = s.Errors(0)
                s.Errors.RemoveAt(0)
                Return e
            Case "SYST:ERR:ALL"
                Dim e = If(s.OneShot, If(s.Errors.Count = 0, "0,""No error""", String.Join(",", s.Errors)))
                s.OneShot = Nothing
                s.Errors.Clear()
                Return e
            Case "SEL"
                Return If(p = "MAX", _channels, If(p = "MIN", 1, _selected)).ToString(Inv)
            Case "STAT:OPER:EVEN"
                Dim e = _operEvent
                _operEvent = 0
                Return e.ToString(Inv)
            Case "STAT:OPER:COND"
                Return If(Enumerable.Range(1, _channels).Any(Function(c) _sweepEnd(c) <> DateTime.MinValue), "8", "0")
            Case "LIST:CURR:POIN"
                If p = "" Then Return ListLines(RamList(u.Channel)).Count.ToString(Inv)
            Case "MEM:FILE:LIST"
                If p = "FIRST" OrElse p = "FIRS" Then s.CatalogIndex = 0
                If p = "NEXT" Then s.CatalogIndex = Math.Min(s.CatalogIndex + 1, Math.Max(0, _listNames.Count - 1))
                Return """" & If(_listNames.Count = 0, "", _listNames(s.CatalogIndex)) & """"
            Case "DIAG:SN"
                If p = "" Then Return UnitSerial()
                If p.StartsWith("SNCH") AndAlso Val(p.Substring(4)) >= _channels Then Return ""
        End Select
        If u.Param = "" AndAlso _blocks.ContainsKey(u.Header) Then Return _blocks(u.Header)
        Dim v = Lookup(u)
        If v Is Nothing Then
            s.Errors.Add("-113,""Undefined header""")
            Return ""
        End If
        Return v
    End Function

    Private Function BlockAnswer(s As Session, u As Unit) As Byte()
        Dim b As Byte() = Nothing
        Select Case u.Header
            Case "DIAG:CONF"
                Return Encoding.UTF8.GetBytes(OptionsFile())
            Case "MEM:FILE:LIST:READ"
                If u.Param = "" Then Return RamList(u.Channel)
                _lists.TryGetValue(Unquote(u.Param), b)
            Case "lstg/"
                Return RamList(_selected)
            Case Else
                _blocks.TryGetValue(BlockReads(u.Header), b)
        End Select
        If b Is Nothing Then b = Encoding.UTF8.GetBytes(If(Lookup(u), ""))
        Return b
    End Function

    ''' <summary>The options file with {QUERY} replaced by the reply and {QUERY=VALUE} by 1 or 0.</summary>
    Private Function OptionsFile() As String
        Dim xml = File.ReadAllText(Path.Combine(Here, "HW_options_configuration.xml"))
        Dim probe As New Session
        Return Regex.Replace(xml, "\{([^{}=]+)(?:=([^{}]*))?\}",
            Function(m)
                Dim r = CStr(Answer(probe, ParseUnit(m.Groups(1).Value, Nothing)))
                If Not m.Groups(2).Success Then Return r
                Return If(String.Equals(r, m.Groups(2).Value, StringComparison.OrdinalIgnoreCase), "1", "0")
            End Function)
    End Function

    Private Function UnitSerial() As String
        Dim v As String = Nothing
        If _store.TryGetValue("0|DIAG:SN", v) Then Return v
        Return _defaults("*IDN?").Split(","c)(2)
    End Function

    Private Function RamList(channel As Integer) As Byte()
        Dim b As Byte() = Nothing
        If Not _ramLists.TryGetValue(channel, b) Then b = New Byte() {}
        Return b
    End Function

    Private Shared Function ListLines(list As Byte()) As List(Of String)
        Return Encoding.UTF8.GetString(list).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).
            Where(Function(l) l.Trim() <> "").ToList()
    End Function

    Private Sub SetList(name As String, data As Byte())
        If Not _lists.ContainsKey(name) Then _listNames.Add(name)
        _lists(name) = data
    End Sub

    Private Sub OnBlock(s As Session, data As Byte())
        Dim u = s.LastCommand
        If u Is Nothing Then Return             ' a block after no command is dropped
        If u.Header = "MEM:FILE:LIST:WRIT" Then
            If u.Param = "" Then _ramLists(u.Channel) = data Else SetList(Unquote(u.Param), data)
            Return
        End If
        _blocks(u.Header) = data
        If u.Header = "DIAG:CAL:WRIT" OrElse u.Header = "DIAG:LUT:WRIT" Then s.OneShot = "0,""No error"""
        If u.Header = "tcas/" Then s.OneShot = "Rabbit: ext/int att updated"
    End Sub

    Private Sub Apply(s As Session, u As Unit)
        Dim p = Unquote(u.Param)
        Dim n As Integer
        Integer.TryParse(p, NumberStyles.Integer, Inv, n)
        Select Case u.Header
            Case "*RST"
                For Each k In _store.Keys.Where(Function(x) Not x.StartsWith("0|SYST:") AndAlso Not x.StartsWith("0|DIAG:")).ToList()
                    _store.Remove(k)
                Next
                _selected = 1
                StopSweeps(0)
            ' Only this session's error list and the operation event bits are cleared; IEEE 488.2
            ' *CLS also clears the Standard Event Status Register and the other event registers,
            ' which this stub keeps as ordinary stored settings.
            Case "*CLS"
                s.Errors.Clear()
                _operEvent = 0
            Case "*SAV"
                _slots(n) = _store.Where(Function(kv) Not kv.Key.StartsWith("0|")).ToDictionary(Function(kv) kv.Key, Function(kv) kv.Value)
            Case "*RCL"
                If Not _slots.ContainsKey(n) Then s.Errors.Add("-222,""Data out of range""") : Return
                For Each k In _store.Keys.Where(Function(x) Not x.StartsWith("0|")).ToList()
                    _store.Remove(k)
                Next
                For Each kv In _slots(n)
                    _store(kv.Key) = kv.Value
                Next
            Case "*SDS"
                _slots.Remove(n)
            Case "SEL"
                If n < 1 OrElse n > _channels Then s.Errors.Add("-222,""Data out of range""") Else _selected = n
            Case "ABOR"
                StopSweeps(0)
                _armed = False
            Case "INIT"
                If CStr(Lookup(ParseUnit("TRIG:SOUR", Nothing))) = "BUS" Then _armed = True Else StartSweeps(0, False)
            Case "TRIG"
                If p = "" Then
                    If _armed Then StartSweeps(0, False)
                    _armed = False
                Else
                    _store(u.Channel & "|" & u.Header) = ConvertParam(u)
                End If
            Case "DIAG:SN"                           ' DIAG:SN <current>,<new> or <current>,SNCH<k>-<serial>
                Dim f = SplitOutsideQuotes(u.Param, ","c).Select(AddressOf Unquote).ToList()
                Dim m = Regex.Match(f.Last(), "^SNCH(\d)-(.*)$", RegexOptions.IgnoreCase)
                If m.Success Then _store("0|DIAG:SN? SNCH" & m.Groups(1).Value) = m.Groups(2).Value Else _store("0|DIAG:SN") = f.Last()
            Case "MEM:FILE:LIST:DEL"
                If p.ToUpperInvariant() = "ALL" Then
                    _listNames.Clear()
                    _lists.Clear()
                ElseIf _lists.Remove(p) Then
                    _listNames.Remove(p)
                End If
            Case "MEM:FILE:LIST:STOR"
                SetList(p, RamList(u.Channel))
            Case "MEM:FILE:LIST:LOAD"
                If _lists.ContainsKey(p) Then _ramLists(u.Channel) = _lists(p) Else s.Errors.Add("-256,""File name not found""")
            Case Else
                If u.Param = "" Then Return          ' an event: nothing to keep
                Dim v = ConvertParam(u)
                If u.Header = "ILS:LOC:TEST" AndAlso v = "RIGH" Then v = "RIGHT"
                _store(u.Channel & "|" & u.Header) = v
                If u.Header = "POW:ALC:HOLD" AndAlso v = "1" Then _store(u.Channel & "|POW:ALC:HOLD:AUTO") = "0"
                If u.Header = "POW:ALC:HOLD:AUTO" AndAlso v = "1" Then _store(u.Channel & "|POW:ALC:HOLD") = "0"
                If u.Header = "FREQ:MODE" OrElse u.Header = "POW:MODE" Then
                    If SweepMode(u.Channel) = "FIX" Then StopSweeps(u.Channel) Else If Continuous() Then StartSweeps(u.Channel, True)
                End If
                If u.Header = "INIT:CONT" AndAlso v = "1" Then StartSweeps(0, True)
        End Select
    End Sub

    ' ------------------------------------------------------------------ sweep simulation (§6.3)

    Private Function Num(channel As Integer, header As String) As Double
        Dim u = ParseUnit(header, Nothing)
        u.Channel = channel
        Dim d As Double
        Double.TryParse(Lookup(u), NumberStyles.Float, Inv, d)
        Return d
    End Function

    Private Function Text(channel As Integer, header As String) As String
        Dim u = ParseUnit(header, Nothing)
        u.Channel = channel
        Return If(Lookup(u), "")
    End Function

    Private Function SweepMode(c As Integer) As String
        Dim m = Text(c, "FREQ:MODE")
        Return If(m = "FIX", Text(c, "POW:MODE"), m)
    End Function

    Private Function Continuous() As Boolean
        Return Text(0, "INIT:CONT") = "1"
    End Function

    ''' <summary>Duration of the whole finite sweep, or Nothing when it runs until stopped.</summary>
    Private Function Duration(c As Integer) As TimeSpan?
        Dim pass As Double, count As String
        Select Case SweepMode(c)
            Case "CHIR"
                pass = Num(c, "CHIR:PER") : count = Text(c, "CHIR:COUN")
            Case "LIST"
                For Each l In ListLines(RamList(c))
                    Dim f = l.Split(If(l.Contains(":"), ":"c, If(l.Contains(","), ","c, ";"c)))
                    Dim x As Double
                    For i = 2 To Math.Min(3, f.Length - 1)
                        If Double.TryParse(f(i), NumberStyles.Float, Inv, x) Then pass += x
                    Next
                Next
                count = Text(c, "LIST:COUN")
            Case Else
                pass = Num(c, "SWE:POIN") * (Num(c, "SWE:DWEL") + Num(c, "SWE:DEL"))
                count = Text(c, "SWE:COUN")
        End Select
        Dim n As Double
        If Not Double.TryParse(count, NumberStyles.Float, Inv, n) OrElse n <= 0 Then Return Nothing
        Return TimeSpan.FromSeconds(pass * n * SweepTimeScale)
    End Function

    ''' <summary>Starts the sweep of channel c (0 = every channel not in FIX mode).</summary>
    Private Sub StartSweeps(c As Integer, endless As Boolean)
        For ch = If(c = 0, 1, c) To If(c = 0, _channels, c)
            If SweepMode(ch) = "FIX" Then Continue For
            If endless AndAlso _sweepEnd(ch) <> DateTime.MinValue Then Continue For
            If _sweepEnd(ch) = DateTime.MinValue AndAlso (CInt(Num(0, "STAT:OPER:PTR")) And 8) <> 0 Then _operEvent = _operEvent Or 8
            Dim d = If(endless, Nothing, Duration(ch))
            _sweepEnd(ch) = If(d.HasValue, DateTime.UtcNow + d.Value, DateTime.MaxValue)
        Next
    End Sub

    ''' <summary>ABOR, *RST or FIX mode: the sweep stops without latching an event.</summary>
    Private Sub StopSweeps(c As Integer)
        For ch = If(c = 0, 1, c) To If(c = 0, _channels, c)
            _sweepEnd(ch) = DateTime.MinValue
        Next
    End Sub

    ''' <summary>A sweep that reached its end clears SWEeping (bit 3) and latches it if NTR asks.</summary>
    Private Sub UpdateSweeps()
        For ch = 1 To _channels
            If _sweepEnd(ch) <> DateTime.MinValue AndAlso DateTime.UtcNow >= _sweepEnd(ch) Then
                _sweepEnd(ch) = DateTime.MinValue
                If (CInt(Num(0, "STAT:OPER:NTR")) And 8) <> 0 Then _operEvent = _operEvent Or 8
            End If
        Next
    End Sub
End Class
