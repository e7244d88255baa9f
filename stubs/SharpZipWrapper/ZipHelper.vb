' Stand-in for KellermanSoftware.SharpZipWrapper.ZipHelper, with only the members fwcompress
' calls. SharpZipLib does the zipping; an empty password means none.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Public Class ZipHelper
    Public Sub AddFilesToZip(ByVal zipFileName As String, ByVal directory As String, ByVal fileMask As String, ByVal recursive As Boolean, ByVal password As String)
        Dim zip As ZipFile = If(File.Exists(zipFileName), New ZipFile(zipFileName), ZipFile.Create(zipFileName))
        If password <> "" Then zip.Password = password
        zip.BeginUpdate()
        For Each f As String In System.IO.Directory.GetFiles(directory, fileMask, If(recursive, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly))
            zip.Add(f, f.Substring(directory.Length).TrimStart(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar))
        Next
        zip.CommitUpdate()
        zip.Close()
    End Sub

    Public Sub ExtractFilesFromZip(ByVal zipFileName As String, ByVal destDirectory As String, ByVal password As String)
        Dim fz As New FastZip()
        If password <> "" Then fz.Password = password
        fz.ExtractZip(zipFileName, destDirectory, Nothing)
    End Sub
End Class
