Imports System.IO.Ports
Imports MessagingToolkit.Barcode


Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

    Private Delegate Sub icsthread(ByVal filename As String)
    ''' <summary>
    ''' Bundles a file name with a delegate so that the parameterless dothread can carry the
    ''' argument. This fits entry points such as ThreadStart, which take no arguments.
    ''' </summary>
    Private Class ic
        Public filename As String
        Public ics As icsthread
        ''' <summary>
        ''' Set both fields before calling this; if ics is unset, the call throws
        ''' NullReferenceException.
        ''' </summary>
        Public Sub dothread()
            ics.Invoke(Me.filename)
        End Sub
    End Class

    Private Delegate Sub DelGetApsinModelCompletedCb()

    Public Delegate Sub DelGetPowCrossingCb(result As Boolean)
    Private Delegate Sub sd(ByVal bool As Boolean)
    Private Delegate Sub sdList(ByVal myList As DeviceList)
    Private Delegate Sub resizeColumns(ByVal h As ColumnHeaderAutoResizeStyle)
    Private Delegate Sub impconf(ByVal id As Integer)

    Public Delegate Sub fwcb(ByVal ms() As String)

    ''' <summary>
    ''' Each single mode is a distinct power of two, so several modes can be combined with Or and tested
    ''' with And. NONE = 0 sets no bit, and AM_INT Or PULSE_INT gives 80.
    ''' </summary>
    Private Enum SLMEnum
        NONE = 0
        SWE_POW = 1
        SWE_FREQ = 2
        LIST_POW = 4
        LIST_FREQ = 8
        AM_INT = 16
        AM_EXT = 32
        PULSE_INT = 64
        PULSE_EXT = 128
        FM_EXT = 256
        PM_EXT = 512
        FM_INT = 1024
        PM_INT = 2048
        LFO = 4096
        VOR = 8192
        ILS = 16384
        CHIRP = 32768
        SWE_LIST_FREQ_POW = LIST_FREQ Or LIST_POW
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so a default GUIVERSIONS value of 0 matches no named member.
    ''' </summary>
    Public Enum GUIVERSIONS
        STANDARD = 1
        ADVANCED = 2
        DEBUG = 3
    End Enum
End Class
