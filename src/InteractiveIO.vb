' A dialog for sending SCPI command text to a connected device and keeping a log of each exchange,
' newest first, in tbAnswer. Buttons and the Enter key route the command to send, query or a read,
' and each passes a job object with a callback to apc.AJob. The callbacks write the log entries,
' with lastSend and lastQuery supplying each entry's label. Closing the dialog raises
' InteractiveIO_DialogClosed.
Imports APSINcomm
Imports apcontrol

Public Class InteractiveIO
    ''' <summary>
    ''' The instance made here is replaced in the constructor by the apc_ref passed in.
    ''' </summary>
    Public WithEvents apc As APSINcomm = New APSINcomm(Me)
    Public Event InteractiveIO_DialogClosed()
    Public lastQuery As String
    Public lastSend As String

    Public Sub New(ByRef apc_ref As APSINcomm)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Text = LanguageHelper.getStringInCurrentLanguage("Interactive IO")

        '========================================================================================
        '========================================================================================
        ' Apply language definitions
        Me.gbIO.Text = LanguageHelper.getStringInCurrentLanguage("Send SCPI commands to connected device")
        Me.lblCommand.Text = LanguageHelper.getStringInCurrentLanguage("Command")
        Me.lblCommandLog.Text = LanguageHelper.getStringInCurrentLanguage("Command Log")
        Me.btnSend.Text = LanguageHelper.getStringInCurrentLanguage("Send")
        Me.btnRead.Text = LanguageHelper.getStringInCurrentLanguage("Read")
        Me.btnQuery.Text = LanguageHelper.getStringInCurrentLanguage("Query")
        Me.btnClear.Text = LanguageHelper.getStringInCurrentLanguage("Clear")
        Me.cb_SendAndQuery.Text = LanguageHelper.getStringInCurrentLanguage("Auto-Query after Send [Ctrl+Enter]")
        Me.btnOK.Text = LanguageHelper.getStringInCurrentLanguage("OK")

        '========================================================================================
        '========================================================================================
        ' Define objects
        Me.apc = apc_ref
        lastQuery = ""
        lastSend = ""
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        send(tbCommand.Text)
        If cb_SendAndQuery.Checked Then
            ' Only the text before the first space is kept, so "VOLT 5" is followed by the query
            ' "VOLT?".
            Dim trimmedCommand As String = tbCommand.Text.Split(CChar(" "))(0)
            query(trimmedCommand + "?")
        End If
    End Sub

    Private Sub InteractiveIOSendCb(result As ViStatus)
        Dim failureText As String = LanguageHelper.getStringInCurrentLanguage("Write Failed")
        Dim currentText As String = tbAnswer.Text
        ' The new line goes above the old text, which keeps the log newest first; a failure note
        ' goes under the command it belongs to.
        tbAnswer.Text = lastSend + vbNewLine
        If result <> ViStatus.VI_SUCCESS Then
            tbAnswer.Text += failureText + vbNewLine
        End If
        tbAnswer.Text += currentText

    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        ' No command text is used; the callback logs whatever reply comes back.
        apc.AJob(New APREAD(AddressOf InteractiveIOReadCb))
    End Sub

    Private Sub InteractiveIOReadCb(result As ViStatus, rcvStr As String)
        Dim currentText As String = tbAnswer.Text
        If result <> ViStatus.VI_SUCCESS Then
            tbAnswer.Text = "--> " + LanguageHelper.getStringInCurrentLanguage("Read Failed") + vbNewLine
        Else
            tbAnswer.Text = "--> " + rcvStr + vbNewLine
        End If
        tbAnswer.Text += currentText
    End Sub

    Private Sub query(command As String)
        ' Empty input is ignored, so no job is queued and lastQuery keeps its old value.
        If command <> "" Then
            lastQuery = command
            apc.AJob(New APQUERY(command, Sub(result As ViStatus, rcvStr As String)
                                              lastQuery = command
                                              InteractiveIOCb(result, rcvStr)
                                          End Sub))
        End If
    End Sub

    Private Sub send(command As String)
        ' An empty command queues nothing and leaves lastSend unchanged, so the send callback
        ' labels its entry with this command.
        If command <> "" Then
            lastSend = command
            apc.AJob(New APWRITE(command, AddressOf InteractiveIOSendCb, ReplaceID.NONE))
        End If
    End Sub

    Private Sub btnQuery_Click(sender As Object, e As EventArgs) Handles btnQuery.Click
        query(tbCommand.Text)
    End Sub

    Private Sub InteractiveIOCb(result As ViStatus, rcvStr As String)
        ' The failure note is placed before the reply line is built, so it ends up just below that
        ' line in the log.
        If result <> ViStatus.VI_SUCCESS Then
            tbAnswer.Text = LanguageHelper.getStringInCurrentLanguage("Failure!") + vbNewLine + tbAnswer.Text
        End If
        Dim currentText As String = tbAnswer.Text
        ' The reply is labelled with lastQuery, which the job's callback first sets back to the
        ' command that the job was queued with.
        tbAnswer.Text = lastQuery + " --> "
        ' An empty reply is logged as "Undefined Header" instead of a blank line.
        If rcvStr <> "" Then
            tbAnswer.Text += rcvStr + vbNewLine
        Else
            tbAnswer.Text += LanguageHelper.getStringInCurrentLanguage("Undefined Header") + vbNewLine
        End If
        tbAnswer.Text += currentText
    End Sub

    Private Sub InteractiveIO_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.tbCommand.Select()
    End Sub

    Private Sub tbCommand_KeyDown(sender As Object, e As KeyEventArgs) Handles tbCommand.KeyDown
        ' Only Enter acts; any other key is left to the text box.
        If e.KeyCode = Keys.Enter Then

            ' True for Ctrl+Enter, which forces the follow-up query even when the check box is
            ' clear.
            Dim flag_send_query As Boolean = (e.KeyCode And Keys.KeyCode) = Keys.Enter AndAlso e.Modifiers = Keys.Control
            ' A "?" anywhere in the text makes the whole line a query, so "FREQ?" is queried and
            ' never sent as a write.
            If tbCommand.Text.Contains("?") Then
                query(tbCommand.Text)
            Else
                send(tbCommand.Text)
                If cb_SendAndQuery.Checked Or flag_send_query Then
                    Dim trimmedCommand As String = tbCommand.Text.Split(CChar(" "))(0)
                    query(trimmedCommand + "?")
                End If
            End If
        End If
    End Sub

    Private Sub InteractiveIO_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Raised on every close, whether by OK or by the window's own close.
        RaiseEvent InteractiveIO_DialogClosed()
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        tbAnswer.Text = ""
    End Sub
End Class
