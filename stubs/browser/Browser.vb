' Stand-in for the system's web browser. Mono's Help.ShowHelp runs the program named by
' MONO_HELP_VIEWER with the address; Process.Start of an address runs the first xdg-open on PATH
' (a copy of this program, see browser.vbproj). It opens nothing: it appends one line, the address
' and any arguments, to the file named by BROWSER_STANDIN_LOG (default: opened.txt beside it).
Imports System.IO

Module Program
    Function Main(ByVal args As String()) As Integer
        Dim logFile = Environment.GetEnvironmentVariable("BROWSER_STANDIN_LOG")
        If String.IsNullOrEmpty(logFile) Then
            logFile = Path.Combine(Path.GetDirectoryName(GetType(Program).Assembly.Location), "opened.txt")
        End If
        File.AppendAllText(logFile, String.Join(" ", args) & Environment.NewLine)
        Return 0
    End Function
End Module
