''' <summary>
''' Each constant is a single bit (values 8, 32, 128), tested with (status And QUESflags.POW)
''' &lt;&gt; 0.
''' </summary>
Public Class QUESflags
    Public Const MODulation As Integer = 1 << 7 'MODULATION bit
    Public Const POW As Integer = 1 << 3        ' POWER
    Public Const FREQ As Integer = 1 << 5       ' FREQUENCY
End Class

'Modulation bits
Public Class QUES_MODflags

    ' *****************************************************************
    '    Note: These flags may be OR'd together.
    ' *****************************************************************
    Public Const FM_SENS_MAX As Integer = 1 << 0        '  FM SENSE MAX
    ''' <summary>
    ''' These flags use bits 0 to 5, so any combination fits in 0 to 63.
    ''' </summary>
    Public Const FM_SENS_MIN As Integer = 1 << 1        '  FM SENSE MIN
    Public Const PM_SENS_MAX As Integer = 1 << 2        '  PM SENSE MAX
    Public Const PM_SENS_MIN As Integer = 1 << 3        '  PM SENSE MIN
    Public Const AM_POW_MAX As Integer = 1 << 4         '  AM POWER MAX
    Public Const AM_POW_MIN As Integer = 1 << 5         '  AM POWER MIN

End Class
