Option Explicit On
''' <summary>
''' AsyncSub does the work on the comm thread; CallbSub reports Result, and rejected jobs also get
''' CallbSub with a failure Result.
''' </summary>
Public MustInherit Class APSINAsyncFun
    Public Caller As APSINcomm
    ''' <summary>
    ''' Jobs with NoConn set are accepted and run even when no connection is open.
    ''' </summary>
    Public NoConn As Boolean = False
    Public Result As ViStatus = ViStatus.VI_ERROR_SYSTEM_ERROR
    Public MyType As APSINAsyncFunTypes = APSINAsyncFunTypes.OTHERS
    Public MustOverride Sub AsyncSub()
    Public MustOverride Sub CallbSub()
End Class
