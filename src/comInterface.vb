' Defines the contract a communication back end must fulfil: opening and closing connections,
' byte-level reads and writes, file transfer, timeouts, device discovery and a query call, with
' most operations addressed by an integer sock_id.
Imports System.Net.Sockets

Imports System.Runtime.InteropServices

Public Interface comInterface
    Function open_connection(ByVal address As String, Optional ByVal length As Integer = 0, Optional ByVal port As Integer = 0, Optional ByVal flag As Integer = 0, Optional ByVal mode As Boolean = False) As Integer
    Function close_connection(ByVal sock_id As Integer, ByVal mode As Boolean) As Integer
    Function change_status_code(ByVal x As Boolean) As Integer
    Function clear_buffer(ByVal sock_id As Integer) As Integer

    ''' <summary>
    ''' Both byte calls take a buffer and a requested count, return a ViStatus, and report the
    ''' number of bytes actually moved through retCount.
    ''' </summary>
    Function apsin_sock_gets(ByVal sock_id As Integer, ByRef buf() As Byte, ByVal count As Integer, ByRef retCount As Integer) As ViStatus
    Function apsin_sock_puts(ByVal sock_id As Integer, ByRef buf() As Byte, ByVal count As Integer, ByRef retCount As Integer) As ViStatus
    ''' <summary>
    ''' Progress is returned by reference so the caller can read it after the call.
    ''' </summary>
    Function apsin_sock_putfile(ByVal sock_id As Integer, ByVal path() As Byte, ByRef progress As Double) As ViStatus
    Function apsin_sock_getfile(ByVal sock_id As Integer, ByVal path() As Byte, ByRef bytes As Integer, ByRef lines As Integer) As ViStatus

    Sub set_timeout_ms(ByVal sock_id As Integer, ByVal val As UInteger)

    Function find_device(ByRef device_list As DeviceList, ByVal mode As Boolean, Optional ByVal default_lan_interface As Integer = -1) As ViStatus

    Function send_binary(ByVal sock_id As Integer, ByVal filename As String) As Integer
    Function get_binary(ByVal sock_id As Integer, ByVal filename As String) As Integer

    ''' <summary>
    ''' The string is passed by reference, so an implementation can replace the text it was given.
    ''' </summary>
    Function apsin_query(ByRef buf As String) As ViStatus

    Sub clear_visa(ByVal mode As Boolean)
    Function comIfAvailable() As Boolean
End Interface
