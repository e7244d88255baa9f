''' <summary>
''' Shows the application version, a date derived from the build number, the .NET runtime version
''' and branding chosen by the supplier string, and hides itself rather than closing so the same
''' instance can be shown again.
''' </summary>
Public NotInheritable Class AboutBox


    Public Sub New(ByVal guiSupplier As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Initialize common AboutBox
        lblVersion.Text = My.Application.Info.Version.ToString
        ' The build number, plus a fixed offset, is read as an OLE Automation day count, so each
        ' build increment moves the shown date forward one day.
        Dim dtmDate As Date = Date.FromOADate(Val(CObj(My.Application.Info.Version.Build)) + 40179)
        lblDate.Text = dtmDate.ToString("dd-MM-yy")

        lblNetFrameworkVersion.Text = Environment.Version.ToString

        ' Supplier names match exactly and case-sensitively; any other value keeps the designer's
        ' default text, logo and icon.
        If guiSupplier = "Zurich" Then
            lblCopyrightNotice.Text = Chr(169) & " 2022 AlroLor AG. All rights reserved." & vbNewLine & "The AlroLor logo is a trademark of AlroLor AG"
            logoImage.BackgroundImage = My.Resources.alrolor_logo_hires
            logoImage.Size = New Size(168, 87)
            Icon = My.Resources.Alrolor_Icon

            logoImage2.Visible = False
        End If

        If guiSupplier = "Berkeley" Then
            lblCopyrightNotice.Text = Chr(169) & " 2022 RenvaRo Corporation. All rights reserved." & vbNewLine & "The GARNOTIX logo is a trademark of RenvaRo Corporation."
            logoImage.BackgroundImage = My.Resources.blue_GARNOTIX_logo
            Icon = My.Resources.blue_GARNOTIX_logo1
            logoImage.Size = New Size(168, 87)

            ' The second logo appears only for this supplier.
            logoImage2.BackgroundImage = My.Resources.Logo_AlroLor_of_Switzerland_Powered_By
            logoImage2.Size = New Size(112, 60)

            logoImage2.Visible = True
        End If

        If guiSupplier = "Torrance" Then
            lblCopyrightNotice.Text = Chr(169) & " 2022 QUAVEVIO-MI Technologies. All rights reserved." & vbNewLine & "The QUAVEVIO logo is a trademark of QUAVEVIO-MI Technologies."
            logoImage.BackgroundImage = My.Resources.QUAVEVIO_Logo_132
            Icon = My.Resources.QUAVEVIO
            logoImage.Size = New Size(168, 87)

            logoImage2.Visible = False
        End If

    End Sub

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Hide()
    End Sub

    Private Sub AboutBox_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is cancelled; application exit or system shutdown still closes the
        ' form.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub
End Class
