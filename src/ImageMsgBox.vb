' Shows a modal dialog with an image stretched to the given size on the left, a fixed 150×175 text
' label to its right and an OK button that closes it. The form and its controls are instance
' fields created once, so each Show call lays out and shows the same form again. A form shown with
' ShowDialog is hidden, not disposed, by Close, which is what lets it be reused.
Imports System.Drawing.Image
Imports System.Windows.Forms

Public Class ImageMsgBox
    Dim frm As New Form
    Dim pbx As New PictureBox
    Dim lblText As New Label()
    Dim btn As New Button

    Public Sub Show(img As Drawing.Image, title As String, msg As String, img_width As Integer, img_height As Integer)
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
            ' The image starts at 10 and spans img_width, so this leaves a 10-pixel gap; for
            ' img_width 100 the image ends at 110 and the label starts at 120.
            .Left = 20 + img_width
            .Top = 20
            .Width = 150
            .Height = 175
            .Text = msg
            .AutoSize = False
        End With

        With btn
            .Parent = frm
            .Left = 250
            .Top = 200
            .Width = 50
            .Height = 25
            .Text = "OK"
        End With

        With frm
            .MinimizeBox = False
            .MaximizeBox = False
            .Width = 280
            .Height = 180
            ' AutoSize lets the form grow past 280×180 so the button at (250, 200) and a large
            ' image stay visible.
            .AutoSize = True
        End With

        ' Removing first keeps repeated Show calls from stacking handlers on the shared button.
        RemoveHandler btn.Click, AddressOf Ok_Click
        AddHandler btn.Click, AddressOf Ok_Click
        frm.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        frm.Text = LanguageHelper.getStringInCurrentLanguage(title)
        frm.StartPosition = FormStartPosition.CenterParent
        ' Blocks until Ok_Click or the window border closes the form.
        frm.ShowDialog()
    End Sub

    Private Sub Ok_Click(sender As Object, e As EventArgs)
        frm.Close()
    End Sub
End Class
