' Stand-in for MessagingToolkit.Barcode's encoder, with only the members the GUI calls
' (Contact Support's QR code). ZXing.Net does the encoding and renders a WPF bitmap.

Public Enum BarcodeFormat
    QRCode
End Enum

Public Class BarcodeEncoder
    Public Property BackColor As System.Windows.Media.Color = System.Windows.Media.Colors.White
    Public Property LabelFont As System.Drawing.Font
    Public Property IncludeLabel As Boolean
    Public Property CustomLabel As String
    Public Property Width As Integer
    Public Property Height As Integer

    Public Function Encode(ByVal format As BarcodeFormat, ByVal contents As String) As System.Windows.Media.Imaging.WriteableBitmap
        Dim writer As New ZXing.Presentation.BarcodeWriter()
        writer.Format = ZXing.BarcodeFormat.QR_CODE
        writer.Options = New ZXing.Common.EncodingOptions With {.Width = Width, .Height = Height}
        writer.Renderer = New ZXing.Rendering.WriteableBitmapRenderer With {.Background = BackColor}
        Return writer.Write(contents)
    End Function
End Class
