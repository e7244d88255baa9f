' apsmall.vb: stand-in for apcontrol.apsmall - the same numeric entry field as apc_small.
Public Class apsmall
    Inherits apc_small
End Class
