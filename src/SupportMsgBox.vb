' Shows a modal dialog with a stretched image, a message and one button that opens the help target
' in the HelpProvider's HelpNamespace. The constructor only stores the provider and parent
' control, and Show lays out the controls and blocks until the dialog closes.
Imports System.Windows.Forms
Public Class SupportMsgBox
    Dim frm As New Form
    Dim pbx As New PictureBox
    Dim lblText As New Label
    Dim btn As New Button
    Dim provider As HelpProvider
    Dim parent As Control

    Sub New(ByRef provider As HelpProvider, ByRef parent As Control)
        Me.provider = provider
        Me.parent = parent
    End Sub

    Public Sub Show(ByVal img As Drawing.Image, ByVal title As String, ByVal msg As String, ByVal img_width As Integer, ByVal img_height As Integer)
        With pbx
            .Parent = frm
            .Left = 10
            .Top = 10
            .Width = img_width
            .Height = img_height
            .Image = img
            .SizeMode = PictureBoxSizeMode.StretchImage
        End With

        With lblText
            .Parent = frm
            ' The label sits 10 pixels right of the image, so a 64-pixel image puts it at 84 and
            ' it ends at 314, inside the 400-pixel form.
            .Left = 20 + img_width
            .Top = 20
            .Width = 230
            .Height = 150
            .Text = msg
            .AutoSize = False
        End With

        With btn
            .Parent = frm
            .Left = 140
            .Top = 180
            .Width = 120
            .Height = 25
            .Text = LanguageHelper.getStringInCurrentLanguage("Open Support Form")
        End With

        With frm
            .MinimizeBox = False
            .MaximizeBox = False
            .Width = 400
            .Height = 250
            .AutoSize = False
        End With

        AddHandler btn.Click, AddressOf Ok_Click

        frm.FormBorderStyle = FormBorderStyle.Fixed3D
        ' Only the title goes through LanguageHelper, while msg is shown as given.
        frm.Text = LanguageHelper.getStringInCurrentLanguage(title)
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog()
    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As EventArgs)
        Help.ShowHelp(parent, provider.HelpNamespace)
        ' Closing the form ends the ShowDialog call in Show.
        frm.Close()
    End Sub
End Class
