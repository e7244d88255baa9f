''' <summary>
''' Lets the user save to one of ten memory slots through the ElbeNo object passed to the
''' constructor. Save reads the combo box entry 1 to 10, sends the zero-based number as a "*SAV"
''' command, and closes. Entries that are out of range or unparsable show a message and leave the
''' form open. Cancel closes without sending anything.
''' </summary>
Public Class savemem

    Private apg As ElbeNo


    Public Sub New(ByVal iApg As ElbeNo)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        apg = iApg

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnmemorycancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmemorycancel.Click
        Me.Close()
    End Sub

    Private Sub btnmemorysave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmemorysave.Click


        Dim n As Int32
        Try
            ' Shifts from the one-based entry to a zero-based slot, e.g. "3" gives 2 and sends
            ' "*SAV 2".
            n = (APConv.StrToI32(cmbmemory.Text) - 1)
            If n < 0 OrElse n > 9 Then
                n = -1
                MsgBox("Invalid memory selection! Select memory no 1 to 10.")
            End If
        Catch ex As Exception
            n = -1
            MsgBox("Invalid memory selection! Select memory no 1 to 10.")
        End Try

        ' A value of -1 marks rejected input, so nothing is sent.
        If n >= 0 Then
            apg.apsin_puts("*SAV " & APConv.ToStr(n))
            Me.Close()
        End If

    End Sub
End Class
