''' <summary>
''' Power bounds set to the largest finite Double, plus a default timeout.
''' </summary>
Public Class APSINConst
    'Constants

    Public Const POW_POSINF As Double = 1.7976931348623157E+308
    ''' <summary>
    ''' Mirrors the positive bound, so the pair spans all finite Double values.
    ''' </summary>
    Public Const POW_NEGINF As Double = -POW_POSINF

    Public Const DEFAULT_TMO As UInt32 = 12000

End Class
