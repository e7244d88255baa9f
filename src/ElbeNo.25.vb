Option Explicit On


Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

End Class
