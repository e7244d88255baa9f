Option Explicit On
Imports System.IO
Imports KellermanSoftware.SharpZipWrapper

Public Class fwcompress
    ''' <summary>
    ''' Adds each source file to the zip at dest, splitting each path into directory and file name
    ''' for the helper. It then scrambles the finished archive in place. The scramble result is
    ''' ignored, so this returns 0.
    ''' </summary>
    Public Shared Function compress(ByVal src() As String, ByVal dest As String) As Integer
        Dim zipifier As New ZipHelper

        For Each file As String In src
            zipifier.AddFilesToZip(dest, Path.GetDirectoryName(file), Path.GetFileName(file), False, "")
        Next

        ScrambleFWPackage(dest)
        MessageBox.Show("Finished")
        Return 0
    End Function

    ''' <summary>
    ''' Copies src into dest under a fixed temporary name and clears its read-only flag so it can be
    ''' rewritten. It reverses the scrambling on the copy and extracts that archive into dest,
    ''' leaving src unchanged.
    ''' </summary>
    Public Shared Function uncompress(ByVal src As String, ByVal dest As String) As Integer
        Dim tmpfn As String = dest + Path.DirectorySeparatorChar + "gui_signalgenerator_tmppkg"
        Dim tmpfile As New FileInfo(src)
        tmpfile.CopyTo(tmpfn, True)

        Dim tpfi As New FileInfo(tmpfn)
        tpfi.IsReadOnly = False

        deScrambleFWPackage(tmpfn)
        Dim unzipifier As New ZipHelper

        unzipifier.ExtractFilesFromZip(tmpfn, dest, "")

        Return 0
    End Function

    ''' <summary>
    ''' Rewrites the file with each byte raised by its index modulo 256 plus 90, wrapping at 256.
    ''' For example, byte 10 at index 3 becomes (10 + 3 + 90) And 255 = 103. Empty files and files
    ''' larger than Integer.MaxValue bytes are refused with -1.
    ''' </summary>
    Private Shared Function ScrambleFWPackage(ByVal file As String) As Integer
        Dim fil As New FileInfo(file)
        Dim flen As Int64
        flen = fil.Length
        If (flen > 2147483647) Or (flen <= 0) Then
            MsgBox("File size error while assembling firmware package")
            Return -1
        End If

        Dim fcount As Integer = CInt(flen)
        ' A VB array declared with fcount gets fcount + 1 elements; only the first fcount are
        ' written back.
        Dim fcontent(fcount) As Byte
        Dim fs As FileStream = fil.Open(FileMode.Open, FileAccess.Read)
        Dim bfs As New BinaryReader(fs)

        Dim i As Integer

        For i = 0 To fcount - 1
            fcontent(i) = CByte(((CInt(bfs.ReadByte()) + (i And 255) + 90) And 255))
        Next

        bfs.Close()
        fs.Close()

        ' FileMode.Create truncates the file, so the rewritten file has exactly fcount bytes.
        fs = fil.Open(FileMode.Create, FileAccess.Write)
        Dim bfw As New BinaryWriter(fs)
        For i = 0 To fcount - 1
            bfw.Write(fcontent(i))
        Next

        bfw.Close()
        fs.Close()
        Return 0
    End Function

    ''' <summary>
    ''' Undoes ScrambleFWPackage, with &amp;H200 keeping the sum nonnegative before masking. For
    ''' example, 103 at index 3 gives (103 + 512 - 3 - 90) And 255 = 10, the original byte.
    ''' </summary>
    Private Shared Function deScrambleFWPackage(ByVal file As String) As Integer
        Dim fil As New FileInfo(file)
        Dim flen As Int64
        flen = fil.Length
        If (flen > 2147483647) Or (flen <= 0) Then
            MsgBox("File size error while disassembling firmware package")
            Return -1
        End If

        Dim fcount As Integer = CInt(flen)
        Dim fcontent(fcount) As Byte
        Dim fs As FileStream = fil.Open(FileMode.Open, FileAccess.Read)
        Dim bfs As New BinaryReader(fs)

        Dim i As Integer

        For i = 0 To fcount - 1
            fcontent(i) = CByte(((CInt(bfs.ReadByte()) + (&H200) - (i And 255) - 90) And 255))
        Next

        bfs.Close()
        fs.Close()

        fs = fil.Open(FileMode.Create, FileAccess.Write)
        Dim bfw As New BinaryWriter(fs)
        For i = 0 To fcount - 1
            bfw.Write(fcontent(i))
        Next

        bfw.Close()
        fs.Close()
        Return 0
    End Function

End Class
