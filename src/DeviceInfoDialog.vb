''' <summary>
''' Shows a device information window and keeps one instance alive for reuse, because both OK and a
''' user close only hide it. SetGuiSupplier is meant to run first. It stores the supplier key and
''' title that both Show overloads, ApplyGuiSupplier, the link handler and GuiVersionText read
''' later. Each Show overload fills the value labels, translates the captions through
''' LanguageHelper, then calls ApplyGuiSupplier, which blanks the branding for an unrecognised key,
''' and only then displays the form. setDeviceOptionsLabel fills the options label on its own; the
''' device overload leaves that label as last set, while the no-device overload clears it.
''' </summary>
Public Class DeviceInfoDialog

    ''' <summary>
    ''' Appended after GuiTitle by GuiVersionText, separated by one space.
    ''' </summary>
    Public GuiVersionSuffix As String = ""
    ''' <summary>
    ''' Compared by exact string equality against the four known supplier keys; any other value
    ''' makes ApplyGuiSupplier strip the branding.
    ''' </summary>
    Public GuiSupplier As String = ""
    ''' <summary>
    ''' Set by SetGuiSupplier and shown as the software version text, not as the window caption.
    ''' </summary>
    Public GuiTitle As String = ""

    ''' <summary>
    ''' Diesen Dialog anzeigen
    ''' </summary>
    Public Overloads Sub Show(ByVal model As String, ByVal SN As String, ByVal version As String, ByVal usbSupport As Boolean)

        ' The model is shown only for these three suppliers. "AlroLorRus" gets full branding but
        ' an empty model.
        If GuiSupplier = "Berkeley" Or GuiSupplier = "Zurich" Or GuiSupplier = "Torrance" Then
            Me.lblModel.Text = model
        Else
            Me.lblModel.Text = ""
        End If

        Me.lblSN.Text = SN
        Me.lblfv.Text = version
        Me.lblGuiVersion.Text = GuiVersionText()
        ' The driver version is blanked on every call; nothing in this class fills it.
        Me.lblDriverVersion.Text = ""

        Me.Text = LanguageHelper.getStringInCurrentLanguage(Me.Text)
        Me.Label6.Text = LanguageHelper.getStringInCurrentLanguage("Model: ")
        Me.Label4.Text = LanguageHelper.getStringInCurrentLanguage("Serial Number: ")
        Me.Label5.Text = LanguageHelper.getStringInCurrentLanguage("Firmware Version: ")
        Me.Label7.Text = LanguageHelper.getStringInCurrentLanguage("Software Version: ")
        Me.Label3.Text = LanguageHelper.getStringInCurrentLanguage("Driver Version: ")
        Me.Label1.Text = LanguageHelper.getStringInCurrentLanguage("USB / GPIB support: ")
        Me.Label2.Text = LanguageHelper.getStringInCurrentLanguage("Options: ")

        Me.Parent = Me.Parent

        ' Here the answer is a single Yes or No, unlike the two-part answer of the no-device
        ' overload.
        If (usbSupport = True) Then
            Me.lblUsbSupport.Text = LanguageHelper.getStringInCurrentLanguage("Yes")
        Else
            Me.lblUsbSupport.Text = LanguageHelper.getStringInCurrentLanguage("No")
        End If

        ' Must follow the caption assignments above, because for an unknown supplier it overwrites
        ' the Model caption.
        Me.ApplyGuiSupplier()

        MyBase.Show()
    End Sub

    Public Overloads Sub Show(ByVal usbSupport As Boolean)

        If GuiSupplier = "Berkeley" Or GuiSupplier = "Zurich" Or GuiSupplier = "Torrance" Then
            ' Stored untranslated; the later lblModel translation step converts it together with
            ' the other branch's value.
            Me.lblModel.Text = "(no device connected)"
        Else
            Me.lblModel.Text = ""
        End If

        Me.lblSN.Text = LanguageHelper.getStringInCurrentLanguage("(no device connected)")
        Me.lblfv.Text = LanguageHelper.getStringInCurrentLanguage("(no device connected)")
        Me.lblModel.Text = LanguageHelper.getStringInCurrentLanguage(Me.lblModel.Text)
        Me.lblGuiVersion.Text = GuiVersionText()

        Me.Text = LanguageHelper.getStringInCurrentLanguage(Me.Text)
        Me.Label6.Text = LanguageHelper.getStringInCurrentLanguage("Model: ")
        Me.Label4.Text = LanguageHelper.getStringInCurrentLanguage("Serial Number: ")
        Me.Label5.Text = LanguageHelper.getStringInCurrentLanguage("Firmware Version: ")
        Me.Label7.Text = LanguageHelper.getStringInCurrentLanguage("Software Version: ")
        Me.Label3.Text = LanguageHelper.getStringInCurrentLanguage("Driver Version: ")
        Me.Label1.Text = LanguageHelper.getStringInCurrentLanguage("USB / GPIB support: ")
        Me.Label2.Text = LanguageHelper.getStringInCurrentLanguage("Options: ")

        ' The first part is always Yes and only the second follows usbSupport, so False gives "Yes
        ' / No".
        If (usbSupport = True) Then
            Me.lblUsbSupport.Text = LanguageHelper.getStringInCurrentLanguage("Yes / Yes")
        Else
            Me.lblUsbSupport.Text = LanguageHelper.getStringInCurrentLanguage("Yes / No")
        End If

        ' Clears options left over from an earlier device, since this form instance is reused
        ' after hiding.
        Me.lbl_device_options.Text = ""

        Me.ApplyGuiSupplier()

        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Zeigt USB-Verfügbarkeit nicht an
    ''' </summary>
    <Obsolete("Zeigt USB-Verfügbarkeit nicht an")> Public Overloads Sub Show()
        ' No labels are updated, so the form shows whatever an earlier Show call or the designer
        ' left.
        MyBase.Show()
    End Sub

    Public Sub setDeviceOptionsLabel(ByVal optionsStr As String)
        ' Strips one leading and one trailing character, so "[A,B]" becomes "A,B" and "()" becomes
        ' empty; a one-character or empty string is shown unchanged. Passing Nothing raises
        ' NullReferenceException at Length.
        If optionsStr.Length >= 2 Then
            optionsStr = optionsStr.Remove(0, 1)
            optionsStr = optionsStr.Remove(optionsStr.Length - 1, 1)
        End If

        Me.lbl_device_options.Text = optionsStr
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Only these three suppliers open a page; "AlroLorRus" shows link text but a click does
        ' nothing.
        If (GuiSupplier = "Zurich") Then
            System.Diagnostics.Process.Start("http://www.alrolor.example")
        End If
        If (GuiSupplier = "Berkeley") Then
            System.Diagnostics.Process.Start("http://www.westfield-instruments.example")
        End If
        If (GuiSupplier = "Torrance") Then
            System.Diagnostics.Process.Start("http://www.harbor-antenna.example")
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Hides instead of closing, so the same instance and its labels can be shown again.
        Me.Hide()
    End Sub

    Public Sub SetGuiSupplier(ByVal GuiSupplier As String, ByVal GuiTitle As String)

        ' Stored before the branding below, so later Show calls and the link handler see the same
        ' key.
        Me.GuiSupplier = GuiSupplier
        Me.GuiTitle = GuiTitle

        ' An unmatched key leaves every branding control untouched here; ApplyGuiSupplier blanks
        ' them when Show runs.
        If (GuiSupplier = "Berkeley") Then
            Me.lblAddress.Text = "Westfield Instruments Inc." & Environment.NewLine & "100 Sample Road" & Environment.NewLine & "US-00000 Exampleville/CA"
            Me.LinkLabel1.Text = "www.westfield-instruments.example"
            ' The end year comes from the local date at call time, so a dialog branded once keeps
            ' that year until this method is called again.
            Me.lblCopyright.Text = "(c) 2008-" & DateTime.Today.Year().ToString() & " Westfield Instruments"
            Me.PictureBox1.BackgroundImage = My.Resources.blue_BNC_logo
            Me.PictureBox1.Size = New System.Drawing.Size(134, 59)
        End If

        If (GuiSupplier = "Zurich") Then
            Me.lblAddress.Text = "AlroLor AG" & Environment.NewLine & "Samplestrasse 1" & Environment.NewLine & "CH-0000 Exampletown"
            Me.LinkLabel1.Text = "www.alrolor.example"
            Me.lblCopyright.Text = "(c) 2008-" & DateTime.Today.Year().ToString() & " AlroLor AG"
            Me.PictureBox1.BackgroundImage = My.Resources.alrolor_logo
            Me.PictureBox1.Size = New System.Drawing.Size(100, 65)
        End If

        If (GuiSupplier = "Torrance") Then
            Me.lblAddress.Text = "Harbor Antenna Systems" & Environment.NewLine & "200 Sample Avenue" & Environment.NewLine & "Exampletown, CA, 00000"
            Me.LinkLabel1.Text = "www.harbor-antenna.example"
            Me.lblCopyright.Text = "(c) 2016-" & DateTime.Today.Year().ToString() & " Harbor Antenna Systems"
            Me.PictureBox1.BackgroundImage = My.Resources.NSI_Logo_132
            Me.PictureBox1.Size = New System.Drawing.Size(132, 77)
        End If

        If (GuiSupplier = "AlroLorRus") Then
            Me.lblAddress.Text = "AlroLor AG" & Environment.NewLine & "Samplestrasse 1" & Environment.NewLine & "CH-0000 Exampletown"
            Me.LinkLabel1.Text = "www.alrolor.example"
            Me.lblCopyright.Text = "(c) 2008-" & DateTime.Today.Year().ToString() & " AlroLor AG"
            Me.PictureBox1.BackgroundImage = My.Resources.alrolor_logo
            Me.PictureBox1.Size = New System.Drawing.Size(100, 65)
        End If
    End Sub

    ''' <summary>
    ''' The version that SetGuiSupplier stored as GuiTitle, with the suffix once.
    ''' </summary>
    Private Function GuiVersionText() As String
        ' GuiTitle "2.3" with suffix "beta" gives "2.3 beta"; with no suffix the result ends in a
        ' space.
        Return GuiTitle & " " & GuiVersionSuffix
    End Function

    Private Sub ApplyGuiSupplier()
        ' Runs only for keys that no branch of SetGuiSupplier handles, so an unknown supplier gets
        ' a neutral dialog even if branding was set earlier.
        If GuiSupplier <> "Berkeley" And GuiSupplier <> "Zurich" And GuiSupplier <> "Torrance" And GuiSupplier <> "AlroLorRus" Then
            Me.PictureBox1.BackgroundImage = Nothing
            Me.lblAddress.Text = ""
            Me.LinkLabel1.Text = ""
            Me.lblCopyright.Text = ""
            Me.Icon = Nothing

            ' Replaces the Model caption that Show set, relabelling that row.
            Me.Label6.Text = LanguageHelper.getStringInCurrentLanguage("Device Info:")
        End If
    End Sub

    Private Sub DeviceInfoDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes are turned into a hide; closes for any other reason proceed normally.
        If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub
End Class
