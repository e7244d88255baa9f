''' <summary>
''' Editor of the pulse-modulation bit pattern. OK hands the bits and the start bit to the
''' callback given to Show, then closes the window; Cancel closes it without a call.
''' </summary>
Public Class PulmBitEditor
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbBits As New TextBox
    Friend WithEvents nudStartBit As New NumericUpDown
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button
    Private callback As Action(Of String, Integer)

    Public Sub New()
        Text = "Pulse Bit Pattern"
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(420, 120)
        Dim lblBits As New Label With {.Text = "Bits (0/1):", .Location = New Point(10, 15), .AutoSize = True}
        Dim lblStart As New Label With {.Text = "Start bit:", .Location = New Point(10, 48), .AutoSize = True}
        tbBits.SetBounds(90, 12, 320, 20)
        tbBits.MaxLength = 1000
        nudStartBit.SetBounds(90, 45, 80, 20)
        nudStartBit.Maximum = 999
        btnOK.Text = "OK"
        btnOK.SetBounds(250, 82, 75, 25)
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(335, 82, 75, 25)
        AcceptButton = btnOK
        CancelButton = btnCancel
        Controls.AddRange(New Control() {lblBits, tbBits, lblStart, nudStartBit, btnOK, btnCancel})
    End Sub

    Public Overloads Sub Show(ByVal owner As IWin32Window, ByVal callback As Action(Of String, Integer), ByVal bits As String, ByVal startBit As Integer)
        Me.callback = callback
        tbBits.Text = bits
        nudStartBit.Value = startBit
        MyBase.Show(owner)
    End Sub

    Private Sub tbBits_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles tbBits.KeyPress
        If e.KeyChar <> "0"c AndAlso e.KeyChar <> "1"c AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' The typed text: Mono's NumericUpDown takes it into Value only at an arrow click.
        callback(tbBits.Text, CInt(Val(nudStartBit.Text)))
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
