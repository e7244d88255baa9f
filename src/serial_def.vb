Option Explicit On
Public Class serial_def
    ''' <summary>
    ''' Enum members without an explicit value follow the previous one, so APPH, APSIN20G and HC are
    ''' each 2.
    ''' </summary>
    Enum DeviceTyp_def
        NO = 0
        APSIN = 1
        APPH
    End Enum

    Enum DeviceModel_def
        NO = 0
        APSIN6010 = 1
        APSIN20G
    End Enum

    Enum DeviceControl_def
        NO = 0
        DISP = 1
        HC
    End Enum

    Enum ControlDisp_def
        NO = 0
        DISP1 = 1
    End Enum

    Enum ControlHC_def
        NO = 0
        FRONTP_2B = 1
    End Enum

    Enum Controller_def
        NO = 0
        CONT1 = 1
    End Enum

    Enum DDS_def
        NO = 0
        DDS1 = 1
    End Enum

    Enum OUT_def
        NO = 0
        OUT1 = 1
    End Enum

    Enum OUT_20G_def
        NO = 0
        OUT_20G1 = 1
    End Enum

    Enum batterie_def
        NO = 0
        BATT1 = 1
    End Enum

    Enum PE_def
        NO = 0
        PE1 = 1
        PE2 = 2
        PE3 = 3
        PE4 = 4
    End Enum

    Enum GPIB_def
        NO = 0
    End Enum

    Public DeviceTyp As DeviceTyp_def
    Public DeviceModel As DeviceModel_def
    Public DeviceControl As DeviceControl_def
    Public ControlDisp As ControlDisp_def
    Public ControlHC As ControlHC_def
    Public Controller As Controller_def
    Public DDS As DDS_def
    Public OUT As OUT_def
    Public OUT_20G As OUT_20G_def
    Public batterie As batterie_def
    Public PE As PE_def
    Public GPIB As GPIB_def

    ''' <summary>
    ''' The constructor does not fill this, so get_serial_string returns Nothing until
    ''' set_serial_string is called.
    ''' </summary>
    Private serial_string As String

    Public Function get_serial_string() As String
        Return serial_string
    End Function

    Public Sub set_serial_string(ByVal str As String)
        serial_string = str
    End Sub

    ''' <summary>
    ''' Parses only a serial of exactly 18 characters; any other length leaves every field at NO
    ''' (0). The text is split at dashes. Characters 0 to 2 of the first group give the first three
    ''' fields, and characters 0 to 8 of the second group give the other nine. Each character is
    ''' passed to APConv.StrToI32 and stored as the enum. Later groups are ignored, and a missing or
    ''' too-short group makes the indexing throw.
    ''' </summary>
    Public Sub New(ByVal serial As String)
        Dim delim As Char() = "-"

        If serial.Length = 18 Then
            Dim serial_list() As String
            serial_list = serial.Split(delim)
            DeviceTyp = APConv.StrToI32(serial_list(0)(0))
            DeviceModel = APConv.StrToI32(serial_list(0)(1))
            DeviceControl = APConv.StrToI32(serial_list(0)(2))
            ControlDisp = APConv.StrToI32(serial_list(1)(0))
            ControlHC = APConv.StrToI32(serial_list(1)(1))
            Controller = APConv.StrToI32(serial_list(1)(2))
            DDS = APConv.StrToI32(serial_list(1)(3))
            OUT = APConv.StrToI32(serial_list(1)(4))
            OUT_20G = APConv.StrToI32(serial_list(1)(5))
            batterie = APConv.StrToI32(serial_list(1)(6))
            PE = APConv.StrToI32(serial_list(1)(7))
            GPIB = APConv.StrToI32(serial_list(1)(8))
        End If
    End Sub
End Class
