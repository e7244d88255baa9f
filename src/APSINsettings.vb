''' <summary>
''' range_settings is a structure field, so its members can be set in place; a copy held in a local
''' variable does not write back.
''' </summary>
Public Class APSINsettings
    'this structure will conatain all input ranges and preset limits passed by the device.
    Public range_settings As DEVICE_SETTINGS
    ' DEVICE SETTINGS STRUCTURE
    Structure DEVICE_SETTINGS
        'definition of the Device structure
        Public FREQ_MIN As Double
        Public FREQ_MAX As Double
        Public POW_MIN As Double
        Public POW_MAX As Double
        Public POW_STEP As Double

        Public DWEL_DEL_MIN As Double 'min dwell, delay allowed in FIFO or other modes
        Public DWEL_DEL_MIN_PE As Double '(preview mode intrinsic elasct)   
        Public DWEL_MIN As Double
        Public DWEL_MAX As Double
        Public DEL_MIN As Double
        Public DEL_MAX As Double

        Public LIST_LEN_MAX As Integer
        Public TIME_DEL_POW_DEF As Integer
        Public TIME_DWEL_MIN As Integer
        Public TIME_DEL_DEF As Integer
        Public TIME_MAX As Integer
    End Structure
    Public Event UpdateSettings()
    ''' <summary>
    ''' Setting fields of range_settings raises nothing, so call update after filling them for
    ''' UpdateSettings handlers to see the new limits.
    ''' </summary>
    Public Sub update() 'raises update event
        RaiseEvent UpdateSettings()
    End Sub
End Class
