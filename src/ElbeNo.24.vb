Option Explicit On

Imports System.IO.Ports
Imports Microsoft.Win32
Partial Public Class ElbeNo
    Inherits System.Windows.Forms.Form

End Class
