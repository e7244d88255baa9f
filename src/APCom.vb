' Wraps a native instrument communication library behind comInterface so callers can open a link
' by address, exchange raw bytes, move files, set timeouts and discover devices over LAN, USB or
' GPIB. allCom keeps a single stored link id and connected flag. open_connection sets them,
' close_connection resets them, and apsin_query and clear_visa act on the stored id rather than on
' a passed one. ap_comm_loadVisa calls are paired with ap_comm_freeVisa: around a failed GPIB or
' mode open, around each search, and on close or clear when mode is True. APConv converts reply
' text to numbers, booleans and quoted strings and back, using a period as decimal separator.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Diagnostics.Stopwatch
Imports System.Globalization
Imports System.IO

Public Class allCom
    Implements comInterface

    ''' <summary>
    ''' Address and path arguments go to the library as byte arrays, so every caller appends
    ''' vbNullChar itself before encoding.
    ''' </summary>
    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_getVersion() As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_getVersionString() As String
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Sub ap_comm_formatVersionString(<MarshalAs(UnmanagedType.I4)> ByVal version As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal buffer() As Char)
    End Sub

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_loadVisa() As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_freeVisa() As Integer
    End Function

    ''' <summary>
    ''' Success is judged by the link id written to retLinkID, which callers treat as valid only
    ''' when greater than zero.
    ''' </summary>
    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_open(<MarshalAs(UnmanagedType.LPArray)> ByVal address As Byte(), <MarshalAs(UnmanagedType.I4)> ByVal tmo As Integer, ByRef retLinkID As Integer) As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_close(<MarshalAs(UnmanagedType.U8)> ByVal link_id As UInt64) As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_read(<MarshalAs(UnmanagedType.I4)> ByVal sock_id As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal buf As Byte(), <MarshalAs(UnmanagedType.I4)> ByVal count As Integer, ByRef retCount As Integer) As ViStatus
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_write(<MarshalAs(UnmanagedType.I4)> ByVal sock_id As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal buf As Byte(), <MarshalAs(UnmanagedType.I4)> ByVal count As Integer, ByRef retCount As Integer) As ViStatus
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_writeBlockFile(<MarshalAs(UnmanagedType.I4)> ByVal sock_id As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal cmd As Byte(), <MarshalAs(UnmanagedType.LPArray)> ByVal path As Byte()) As ViStatus
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_writeBlockFile_apHeader(<MarshalAs(UnmanagedType.I4)> ByVal sock_id As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal path As Byte()) As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_readBlockFile(<MarshalAs(UnmanagedType.I4)> ByVal sock_id As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal cmd As Byte(), <MarshalAs(UnmanagedType.LPArray)> ByVal path As Byte()) As ViStatus
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_find(ByVal devices As Byte(), <MarshalAs(UnmanagedType.I4)> ByVal tmo As Integer, <MarshalAs(UnmanagedType.I4)> ByVal count As Integer, ByRef retCount As Integer, <MarshalAs(UnmanagedType.I4)> ByVal iface As Integer) As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_set_preferred_lan_iface(<MarshalAs(UnmanagedType.I4)> ByVal lan_iface As Integer) As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_get_lan_interface_list(<MarshalAs(UnmanagedType.LPArray)> interface_list() As Byte) As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_setTmoMs(<MarshalAs(UnmanagedType.I4)> ByVal link_id As Integer, <MarshalAs(UnmanagedType.I4)> ByVal tmo As Integer) As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_clear(<MarshalAs(UnmanagedType.I4)> ByVal link_id As Integer) As Integer
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_readBlock(<MarshalAs(UnmanagedType.I4)> ByVal sock_id As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal cmd As Byte(), <MarshalAs(UnmanagedType.LPArray)> ByVal path As Byte(), <MarshalAs(UnmanagedType.I4)> ByVal size As Integer, ByRef retCount As Integer) As ViStatus
    End Function

    <DllImport("ap_comm_lib.dll", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function ap_comm_writeBlock(<MarshalAs(UnmanagedType.I4)> ByVal sock_id As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal cmd As Byte(), <MarshalAs(UnmanagedType.LPArray)> ByVal path As Byte(), <MarshalAs(UnmanagedType.I4)> ByVal size As Integer) As ViStatus
    End Function

    ''' <summary>
    ''' Gets the numeric version from the library and has it formatted into a fixed 64-character
    ''' buffer.
    ''' </summary>
    Public Shared Function get_DriverVersion() As String
        Dim buffer() As Char
        Dim version As String
        version = ""
        ' The formatter takes no length, so the buffer leaves room for any version text.
        ReDim buffer(63)
        ap_comm_formatVersionString(ap_comm_getVersion(), buffer)
        ' Unused buffer slots stay NUL, so a 5-character version leaves 59 trailing NULs to strip.
        version = New String(buffer).TrimEnd(ChrW(0))
        Return version
    End Function

    ''' <summary>
    ''' Set True only when open_connection gets a positive id, and reported by comIfAvailable.
    ''' </summary>
    Dim connected As Boolean = False
    ''' <summary>
    ''' Starts at 0 and becomes -1 after close, so checks for greater than zero treat both as no
    ''' link.
    ''' </summary>
    Dim this_sock_id As Integer = 0
    ''' <summary>
    ''' Reset before each single read or write, so it only ever holds the duration of the latest
    ''' call.
    ''' </summary>
    Private stopWatch As New Stopwatch()

    Private default_lan_interface As Integer = -1

    ''' <summary>
    ''' Clears only a live stored link. Passing True also frees the library's VISA layer, which
    ''' should match an earlier load.
    ''' </summary>
    Public Sub clear_visa(mode As Boolean) Implements comInterface.clear_visa
        If this_sock_id > 0 Then
            ap_comm_clear(this_sock_id)
        End If
        If mode = True Then
            ap_comm_freeVisa()
        End If
        Return
    End Sub

    ' Implementation of interface below

    Public Function open_connection(ByVal address As String, Optional ByVal length As Integer = 0, Optional ByVal port As Integer = 0, Optional ByVal flag As Integer = 0, Optional ByVal mode As Boolean = False) As Integer Implements comInterface.open_connection
        Dim sock_id As Integer = 0

        ' The VISA layer is needed for GPIB addresses or when the caller asks for it with mode.
        If mode = True Or address.Contains("GPIB") = True Then
            ap_comm_loadVisa()
        End If

        Dim str As Byte() = System.Text.Encoding.Default.GetBytes(address & vbNullChar)

        ' LAN addresses get the port appended: address "host" with port 5025 becomes "host:5025"
        ' plus NUL. USB and GPIB addresses are sent unchanged.
        If Not address.Contains("USB") And Not address.Contains("GPIB") Then
            str = System.Text.Encoding.Default.GetBytes(address + ":" + port.ToString() & vbNullChar)
        End If

        ' Uses a fixed 2000 timeout. The returned status is not checked; success is decided by
        ' sock_id alone.
        Dim ret As Integer = ap_comm_open(str, 2000, sock_id)


        ' Stored even when zero, so apsin_query and clear_visa later see no link after a failed
        ' open.
        this_sock_id = sock_id
        If sock_id > 0 Then
            connected = True
        Else
            ' Frees under the same condition used for loading, keeping load and free balanced on
            ' failure.
            If mode = True Or address.Contains("GPIB") = True Then
                Trace.WriteLine("   free visa")
                ap_comm_freeVisa()
            End If
            connected = False
        End If

        Return sock_id
    End Function

    ''' <summary>
    ''' Local state is reset before the native close, so the class reports disconnected even if
    ''' closing fails. The id is widened to ULong for the library call.
    ''' </summary>
    Public Function close_connection(ByVal sock_id As Integer, ByVal mode As Boolean) As Integer Implements comInterface.close_connection
        connected = False
        this_sock_id = -1
        If mode = True Then
            ap_comm_freeVisa()
        End If
        Return ap_comm_close(CType(sock_id, ULong))
    End Function

    ''' <summary>
    ''' Returns the constant 1 without calling the library.
    ''' </summary>
    Public Function change_status_code(ByVal x As Boolean) As Integer Implements comInterface.change_status_code
        Return 1
    End Function

    Public Function clear_buffer(ByVal sock_id As Integer) As Integer Implements comInterface.clear_buffer
        Return 1
    End Function

    ''' <summary>
    ''' buf must hold at least count bytes. retCount receives the number actually read, which may be
    ''' fewer.
    ''' </summary>
    Public Function apsin_sock_gets(ByVal sock_id As Integer, ByRef buf() As Byte, ByVal count As Integer, ByRef retCount As Integer) As ViStatus Implements comInterface.apsin_sock_gets
        stopWatch.Reset()
        stopWatch.Start()
        Dim stat As ViStatus = ap_comm_read(sock_id, buf, count, retCount)
        stopWatch.Stop()
        Return stat
    End Function

    Public Function apsin_sock_puts(ByVal sock_id As Integer, ByRef buf() As Byte, ByVal count As Integer, ByRef retCount As Integer) As ViStatus Implements comInterface.apsin_sock_puts
        stopWatch.Reset()
        stopWatch.Start()
        Dim stat As ViStatus = ap_comm_write(sock_id, buf, count, retCount)
        stopWatch.Stop()
        Return stat
    End Function

    ''' <summary>
    ''' Progress only jumps from 0.5 to 1 around the one native call, so callers see no finer steps.
    ''' path must be NUL-terminated bytes.
    ''' </summary>
    Public Function apsin_sock_putfile(ByVal sock_id As Integer, ByVal path As Byte(), ByRef progress As Double) As ViStatus Implements comInterface.apsin_sock_putfile
        progress = 0.5
        Dim stat As ViStatus
        stat = ap_comm_writeBlockFile_apHeader(sock_id, path)
        progress = 1
        Return stat
    End Function

    ''' <summary>
    ''' bytes and lines are never assigned here, so they keep whatever the caller passed in.
    ''' </summary>
    Public Function apsin_sock_getfile(ByVal sock_id As Integer, ByVal path As Byte(), ByRef bytes As Integer, ByRef lines As Integer) As ViStatus Implements comInterface.apsin_sock_getfile
        Return ap_comm_readBlockFile(sock_id, Nothing, path)
    End Function

    ''' <summary>
    ''' The UInteger is converted implicitly to Integer, so values above Integer.MaxValue raise
    ''' OverflowException.
    ''' </summary>
    Public Sub set_timeout_ms(ByVal sock_id As Integer, ByVal val As UInteger) Implements comInterface.set_timeout_ms
        ap_comm_setTmoMs(sock_id, val)
    End Sub

    Public Function find_device(ByRef device_list As DeviceList, mode As Boolean, Optional ByVal lan_interface As Integer = -1) As ViStatus Implements comInterface.find_device
        ' Declares 2001 bytes, and buf.Length tells the library the full capacity it may fill.
        Dim buf(2000) As Byte
        Dim retCount As Integer = 0
        Dim searchMode As Integer = 17
        ' mode True selects the other search mode and loads the VISA layer, which is freed on both
        ' return paths below.
        If mode = True Then
            searchMode = 529
            ap_comm_loadVisa()
        End If


        ' The default of -1 is passed straight through to the library.
        ap_comm_set_preferred_lan_iface(lan_interface)

        ' A zero return means success. The buffer is then cut to retCount so unused trailing bytes
        ' are not decoded.
        If (ap_comm_find(buf, 1000, buf.Length, retCount, searchMode) = 0) Then
            Array.Resize(buf, retCount)
            Dim Newname As String = System.Text.Encoding.Default.GetString(buf)
            Dim resultStr() As String
            Dim toSplit As Char = ";"
            ' Entries are separated by ';' and fields within an entry by ':'. Field 0 is the name,
            ' field 1 the serial number and field 2 the address.
            resultStr = Newname.Split(toSplit)

            For Each i As String In resultStr
                If i.Length >= 2 Then
                    ' Entries shorter than two characters or starting with "-1" are skipped.
                    If i.Substring(0, 2) <> "-1" Then
                        Dim d As New Device
                        Dim toStringSplit As Char = ":"
                        d.IP = i.Split(toStringSplit)(2)
                        d.DeviceName = i.Split(toStringSplit)(0)
                        d.ID = device_list.getMembers
                        If d.IP.Contains("USB") Then
                            d.connectionType = "USB"
                            d.connectionID = 3
                        ElseIf d.IP.Contains("GPIB") Then
                            Trace.WriteLine("   GPIBADDRESS_FOUND: " + i)
                            ' For GPIB, field 4 completes the resource string: address "GPIB0"
                            ' with field 4 "7" becomes "GPIB0::7::INSTR".
                            d.IP += "::" + i.Split(toStringSplit)(4) + "::INSTR"
                            d.connectionType = "GPIB"
                            d.connectionID = 1
                        Else
                            d.connectionType = "LAN"
                            d.connectionID = 0
                        End If

                        ' Only entries whose serial field has exactly 18 characters are added.
                        ' Others are built and then dropped.
                        If i.Split(toStringSplit)(1).Length = 18 Then
                            d.SerialNumber = i.Split(toStringSplit)(1)
                            d.FirmwareVersion = ""
                            device_list.addDevice(d)
                        End If
                    End If
                End If
            Next

            If mode = True Then
                ap_comm_freeVisa()
            End If

            Return ViStatus.VI_SUCCESS

        Else
            ' A failed search also marks the class as disconnected, even if a link was open.
            connected = False
            If mode = True Then
                ap_comm_freeVisa()
            End If
            Return ViStatus.VI_ERROR_SYSTEM_ERROR
        End If
    End Function

    ''' <summary>
    ''' The name is encoded in the system default encoding and NUL-terminated before being sent with
    ''' the library's header variant.
    ''' </summary>
    Public Function send_binary(ByVal sock_id As Integer, ByVal filename As String) As Integer Implements comInterface.send_binary
        Dim buffer() As Byte = System.Text.Encoding.Default.GetBytes(filename)
        Return ap_comm_writeBlockFile_apHeader(sock_id, System.Text.Encoding.Default.GetBytes(filename & vbNullChar))
    End Function

    ''' <summary>
    ''' Passes no command bytes, so only the NUL-terminated file name goes to the library.
    ''' </summary>
    Public Function get_binary(ByVal sock_id As Integer, ByVal filename As String) As Integer Implements comInterface.get_binary
        Dim buffer() As Byte = System.Text.Encoding.Default.GetBytes(filename & vbNullChar)

        Return ap_comm_readBlockFile(sock_id, Nothing, buffer)
    End Function

    ''' <summary>
    ''' Works on the stored link id, not on a parameter. buf carries the command in and the cleaned
    ''' reply out.
    ''' </summary>
    Public Function apsin_query(ByRef buf As String) As ViStatus Implements comInterface.apsin_query
        Dim ret As ViStatus

        If this_sock_id > 0 Then
            ' The literal two-character sequences \n and \r are turned into real LF and CR, so
            ' "*IDN?\n" is sent ending in byte 0x0A.
            Dim cmd() As Byte = System.Text.Encoding.Default.GetBytes(buf.Trim().Replace("\n", Microsoft.VisualBasic.vbLf).Replace("\r", Microsoft.VisualBasic.vbCr))
            Dim cnt As Integer = 0
            ret = ap_comm_write(this_sock_id, cmd, cmd.Length, cnt)
            If Not ret = ViStatus.VI_SUCCESS Then
                Return ret
            End If

            Dim data(0) As Byte
            ' The reply is capped at 1024 bytes, and anything beyond that stays unread in this
            ' call.
            Array.Resize(data, 1024)
            cnt = 0
            ret = ap_comm_read(this_sock_id, data, data.Length, cnt)
            If Not ret = ViStatus.VI_SUCCESS Then
                Return ret
            End If

            ' The whole 1024-byte buffer is decoded and then stripped to letters, digits and - / ,
            ' . ; characters, so "AP, X 1.0" followed by LF and NULs becomes "AP,X1.0". Spaces,
            ' colons and quotes are also removed.
            buf = System.Text.RegularExpressions.Regex.Replace(Text.Encoding.Default.GetString(data), "[^A-Za-z0-9\-/,.;]", "")
        Else
            Return ViStatus.VI_ERROR_CONN_LOST
        End If

        Return ViStatus.VI_SUCCESS
    End Function

    Public Function comIfAvailable() As Boolean Implements comInterface.comIfAvailable
        Return connected
    End Function

End Class

''' <summary>
''' Provides text conversions for instrument values that do not depend on the machine's culture
''' settings.
''' </summary>
Public Class APConv

    'This property provides the NumberDecimalSeparator property
    'for the US-English culture.
    Public Shared DecimalSeparator As String = "."
    ''' <summary>
    ''' Uses a period for decimals and an empty group separator, so ToStr never inserts thousands
    ''' separators.
    ''' </summary>
    Private Shared provider As NumberFormatInfo = New NumberFormatInfo()

    Shared Sub New()
        provider.NumberDecimalSeparator = "."
        provider.NumberGroupSeparator = ""
        provider.NumberGroupSizes = New Integer(0) {}
    End Sub

    ''' <summary>
    ''' Invariant-culture parsing also accepts ',' as a group separator, so "1,5" gives 15. Any
    ''' failure, including Nothing or empty text, is swallowed and returns 0.
    ''' </summary>
    Public Shared Function StrToD(ByVal Str As String) As Double
        Dim D As Double = Nothing
        Try
            D = Double.Parse(Str, CultureInfo.InvariantCulture)
        Catch ex As Exception

        End Try

        Return D
    End Function

    ''' <summary>
    ''' NumberStyles.Float allows surrounding whitespace, a sign, a decimal point and an exponent,
    ''' but no group separators, so "1,5" returns False and D becomes 0.
    ''' </summary>
    Public Shared Function TryStrToD(ByVal Str As String, ByRef D As Double) As Boolean
        Return Double.TryParse(Str, NumberStyles.Float, provider, D)
    End Function

    ''' <summary>
    ''' Parses with the current culture. On failure the result is 0, since Nothing converts to 0 for
    ''' Integer.
    ''' </summary>
    Public Shared Function StrToI32(ByVal Str As String) As Integer
        Dim I As Integer

        If Not Integer.TryParse(Str, I) Then
            I = Nothing
        End If

        Return I
    End Function

    Public Shared Function StrToUI16(ByVal Str As String) As UInt16
        Dim S As UInt16 = 0
        ' A failed parse, a negative value included, leaves S at 0.
        UInt16.TryParse(Str, S)
        Return S
    End Function

    Public Shared Function StrToB(ByVal Str As String) As Boolean
        Dim B As Boolean

        ' Trimming a Nothing string throws, so callers must pass text.
        Str = Str.Trim

        ' The ON/OFF and 1/0 matches are case-sensitive. "on" falls through to Boolean.Parse,
        ' fails and yields False.
        If Str = "OFF" Or Str = "0" Then
            B = False
        ElseIf Str = "ON" Or Str = "1" Then
            B = True
        Else
            Try
                ' Boolean.Parse accepts "True" and "False" in any case. Anything else ends up as
                ' False.
                B = Boolean.Parse(Str)
            Catch ex As Exception
                B = Nothing
            End Try
        End If

        Return B
    End Function

    ' Entfernt Anfuehrungszeichen am Anfang und am Ende
    ' und gibt den resultierenden String zurueck
    Public Shared Function ScpiStrToStr(ByVal Str As String) As String
        ' Removes at most one quote from each end, so a value wrapped in quotes comes back bare
        ' while inner quotes are kept.
        If Str.Length > 0 Then
            If Str.Chars(0) = Chr(34) Then ' Anfuehrungszeichen
                Str = Str.Remove(0, 1)
            End If

            If Str.Chars(Str.Length - 1) = Chr(34) Then
                Str = Str.Remove(Str.Length - 1, 1)
            End If
        End If

        Return Str
    End Function

    ''' <summary>
    ''' Wraps the text in double quotes without escaping any quotes inside it.
    ''' </summary>
    Public Shared Function StrToScpiStr(ByVal str As String) As String
        Return Chr(34) & str & Chr(34)
    End Function

    Public Shared Function ToStr(ByVal Value As Double) As String
        Return Value.ToString(provider)
    End Function

    Public Shared Function ToStr(ByVal Value As Integer) As String
        Return Value.ToString(provider)
    End Function

    ''' <summary>
    ''' Always gives three decimals with a period, so 2.5 becomes "2.500" and 1.23456 becomes
    ''' "1.235".
    ''' </summary>
    Public Shared Function ToStrReal(ByVal Value As Double) As String
        Return Value.ToString("F3", provider)
    End Function

End Class

''' <summary>
''' DecimalSeparator has no initial value here, so it is Nothing until assigned elsewhere.
''' </summary>
Public Class GUIConv

    'This property provides the NumberDecimalSeparator property
    'for the US-English culture.
    Public Shared DecimalSeparator As String

End Class
