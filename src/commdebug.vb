Partial Public Class commdebug
    Inherits System.Windows.Forms.Form
    Private MyParent As APSINcomm

    Public Delegate Sub del(ByVal [text] As String)
    ''' <summary>
    ''' deldel wraps updatetext so it can be passed where a delegate is required, such as
    ''' Control.Invoke.
    ''' </summary>
    Public deldel As New del(AddressOf updatetext)


    Public Sub Show(ByVal par As APSINcomm)
        MyBase.Show()
        MyParent = par
    End Sub

    Public Sub updatetext(ByVal [text] As String)
        TextBox1.Text = text
    End Sub

    ''' <summary>
    ''' Closing is always cancelled, so the same instance survives, and the parent is told through
    ''' DebugClose.
    ''' </summary>
    Private Sub commdebug_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyParent.DebugClose()
        e.Cancel = True
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.


    End Sub

End Class
