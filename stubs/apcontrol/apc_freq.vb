' apc_freq.vb: stand-in for apcontrol.apc_freq - the numeric entry field of apc_base for a
' frequency in Hz (digits grouped, unit "Hz" in the chosen language); user edits raise freqchange.
Public Class apc_freq
    Inherits apc_base

    ''' <summary>Raised when the user changes the frequency, or by SetVal(value, False) when it changes.</summary>
    Public Event freqchange()

    Public Sub New()
        group = True : showU = True : unitText = "Hz"
        ShowValue()
    End Sub

    Protected Overrides Sub OnUserChange()
        RaiseEvent freqchange()
    End Sub

    Public Property minfreq As Double
        Get
            Return Lower
        End Get
        Set(value As Double)
            Lower = value
        End Set
    End Property

    Public Property maxfreq As Double
        Get
            Return Upper
        End Get
        Set(value As Double)
            Upper = value
        End Set
    End Property

    ''' <summary>While an Up/Down key is held, freqchange is raised only every HoldDelay-th step,
    ''' and once more when the key is released, so the instrument is not sent every repeat.</summary>
    Public Property HoldDelay As Integer
        Get
            Return holdEvery
        End Get
        Set(value As Integer)
            holdEvery = Math.Max(1, value)
        End Set
    End Property

    Private lang As String = "English"

    ''' <summary>The program's UI language ("English", "русский"); it sets the unit text.</summary>
    Public Property Language As String
        Get
            Return lang
        End Get
        Set(value As String)
            lang = value
            unitText = If(value = "русский", "Гц", "Hz") : ShowValue()
        End Set
    End Property
End Class
