' apc_small.vb: stand-in for apcontrol.apc_small - a numeric entry field (value, limits, step,
' digits, unit) whose user edits raise ValueChanged. The logic is in apc_base.vb.
Public Class apc_small
    Inherits apc_base

    ''' <summary>Raised when the user changes the value, or by SetVal(value, False) when the value changes.</summary>
    Public Event ValueChanged()

    Protected Overrides Sub OnUserChange()
        RaiseEvent ValueChanged()
    End Sub

    Public Property MinVal As Double
        Get
            Return Lower
        End Get
        Set(value As Double)
            Lower = value
        End Set
    End Property

    Public Property MaxVal As Double
        Get
            Return Upper
        End Get
        Set(value As Double)
            Upper = value
        End Set
    End Property

    ''' <summary>Separates the integer digits in groups of three with spaces.</summary>
    Public Property DigitGroup As Boolean
        Get
            Return group
        End Get
        Set(value As Boolean)
            group = value : ShowValue()
        End Set
    End Property

    ''' <summary>Shows "+" in front of values that are not negative.</summary>
    Public Property UseSign As Boolean
        Get
            Return sign
        End Get
        Set(value As Boolean)
            sign = value : ShowValue()
        End Set
    End Property

    ''' <summary>Shows UnitLabel after the value.</summary>
    Public Property ShowUnit As Boolean
        Get
            Return showU
        End Get
        Set(value As Boolean)
            showU = value : ShowValue()
        End Set
    End Property

    Public Property UnitLabel As String
        Get
            Return unitText
        End Get
        Set(value As String)
            unitText = value : ShowValue()
        End Set
    End Property

    ''' <summary>Values past one limit wrap round to the other (a phase of 370 becomes 10) instead of stopping there.</summary>
    Public Property AllowOverrun As Boolean
        Get
            Return overrun
        End Get
        Set(value As Boolean)
            overrun = value
        End Set
    End Property
End Class
