''' <summary>
''' Window for saving and recalling instrument settings memories, using the standard *SAV, *RCL,
''' *RST and *OPC? commands. Each button handler checks that the list selection is between 0 and 9
''' and then sends a command with apg.apsin_puts. It then queues an *OPC? query through
''' apg.apc.AJob, so that its callback runs only after the instrument reports that the operation is
''' complete. The selected index is kept in indexForLastAction, and the callbacks read it to name
''' the memory in their confirmation message. The recall callback also calls apg.reloadSettings so
''' the program picks up the recalled state.
''' </summary>
Public Class xmem
    Private apg As ElbeNo
    ''' <summary>
    ''' Written by the save and recall handlers and read by their callbacks to name the memory in
    ''' the confirmation message. The factory-default load neither sets nor reads it.
    ''' </summary>
    Private indexForLastAction As Integer

    Public Sub New(ByVal iApg As ElbeNo)
        InitializeComponent()
        apg = iApg
    End Sub

    Public Overloads Sub Show()
        ' Preselecting the first memory means the user can press a button at once without first
        ' hitting the selection warning.
        lbMemory.SelectedIndex = 0
        MyBase.Show()

        Me.Label1.Text = LanguageHelper.getStringInCurrentLanguage(Me.Label1.Text)
        Me.btnLoadFactoryDefaults.Text = LanguageHelper.getStringInCurrentLanguage(Me.btnLoadFactoryDefaults.Text)
        Me.btnLoadSettings.Text = LanguageHelper.getStringInCurrentLanguage(Me.btnLoadSettings.Text)
        Me.btnSaveCurrentSettings.Text = LanguageHelper.getStringInCurrentLanguage(Me.btnSaveCurrentSettings.Text)
        Me.btnSaveFactoryDefaults.Text = LanguageHelper.getStringInCurrentLanguage(Me.btnSaveFactoryDefaults.Text)
        Me.Text = LanguageHelper.getStringInCurrentLanguage(Me.Text)

        ' Only the first list entry is checked, and its "Startup default" text is swapped for the
        ' current-language string.
        If (Me.lbMemory.Items.Count > 0) Then
            Dim item As String = Me.lbMemory.Items(0).ToString()
            If (item.Contains("Startup default")) Then
                item = item.Replace("Startup default", LanguageHelper.getStringInCurrentLanguage("Startup default"))
                Me.lbMemory.Items(0) = item
            End If


        End If
    End Sub

    Public Overloads Sub Close()
        MyBase.Close()
    End Sub

#Region "EventHandler for saving settings"
    Private Sub btnSaveCurrentSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCurrentSettings.Click
        Dim index As Integer = lbMemory.SelectedIndex
        If (checkMemorySelection(index)) Then
            ' The selected list index is appended to the command, so list position 3 saves to
            ' memory 3.
            apg.apsin_puts("*SAV" & APConv.ToStr(index))
            ' Asking *OPC? delays the callback until the instrument has finished the save.
            apg.apc.AJob(New APQUERY("*OPC?", AddressOf saveCurrentSettingsCallback))
            indexForLastAction = index
        Else
            warnMemorySelection()
        End If
    End Sub
    Private Sub saveCurrentSettingsCallback(ByVal result As ViStatus, ByVal rcvstr As String)
        MsgBox(LanguageHelper.getStringInCurrentLanguage("Saved current settings to memory") + " " + lbMemory.GetItemText(lbMemory.Items(indexForLastAction)))
    End Sub


    Private Sub btnSaveFactoryDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFactoryDefaults.Click
        Dim index As Integer = lbMemory.SelectedIndex
        If (checkMemorySelection(index)) Then
            apg.apsin_puts("*SDS" & APConv.ToStr(index))
            apg.apc.AJob(New APQUERY("*OPC?", AddressOf saveFactoryDefaultsCallback))
            indexForLastAction = index
        Else
            warnMemorySelection()
        End If
    End Sub
    Private Sub saveFactoryDefaultsCallback(ByVal result As ViStatus, ByVal rcvstr As String)
        MsgBox(LanguageHelper.getStringInCurrentLanguage("Saved factory defaults to memory") + " " + lbMemory.GetItemText(lbMemory.Items(indexForLastAction)))
    End Sub

#End Region

#Region "EventHandler for loading settings"

    Private Sub btnLoadSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSettings.Click
        Dim index As Integer = lbMemory.SelectedIndex
        If (checkMemorySelection(index)) Then
            apg.apsin_puts("*RCL" & APConv.ToStr(index))
            apg.apc.AJob(New APQUERY("*OPC?", AddressOf loadSettingsCallback))
            indexForLastAction = index
        Else
            warnMemorySelection()
        End If
    End Sub
    ''' <summary>
    ''' The settings are reloaded before the message box appears, so the program's view matches the
    ''' recalled memory by the time the user is told.
    ''' </summary>
    Private Sub loadSettingsCallback(ByVal result As ViStatus, ByVal rcvstr As String)
        apg.reloadSettings()
        MsgBox(LanguageHelper.getStringInCurrentLanguage("Loaded settings from memory") + " " + lbMemory.GetItemText(lbMemory.Items(indexForLastAction)))
    End Sub


    ''' <summary>
    ''' A memory selection is still required here even though *RST carries no index.
    ''' </summary>
    Private Sub btnLoadFactoryDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFactoryDefaults.Click
        Dim index As Integer = lbMemory.SelectedIndex
        If (checkMemorySelection(index)) Then
            apg.apsin_puts("*RST")
            apg.apc.AJob(New APQUERY("*OPC?", AddressOf loadFactoryDefaultsCallback))
        Else
            warnMemorySelection()
        End If
    End Sub
    Private Sub loadFactoryDefaultsCallback(ByVal result As ViStatus, ByVal rcvstr As String)
        MsgBox(LanguageHelper.getStringInCurrentLanguage("Loaded factory default settings"))
    End Sub


#End Region
    ''' <summary>
    ''' Accepts indexes 0 through 9. A SelectedIndex of -1, meaning nothing is selected, fails the
    ''' first test, and 10 or more fails the second.
    ''' </summary>
    Private Function checkMemorySelection(ByVal index As Integer) As Boolean
        If (index < 0) Then
            Return False
        End If
        If (index > 9) Then
            Return False
        End If

        Return True
    End Function

    Private Sub warnMemorySelection()
        MsgBox(LanguageHelper.getStringInCurrentLanguage("Please select a settings memory first"))

    End Sub
End Class
