' Stand-in for the Windows Installer (msiexec), which the program starts with "/i <package>" after
' downloading a newer GUI. It installs nothing: it appends its arguments, one line a call, to the
' file named by INSTALLER_STANDIN_LOG (default: installed.txt beside it).
Module Installer
    Function Main(ByVal args As String()) As Integer
        Dim record = Environment.GetEnvironmentVariable("INSTALLER_STANDIN_LOG")
        If String.IsNullOrEmpty(record) Then record = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "installed.txt")
        IO.File.AppendAllText(record, String.Join(" ", args) & Environment.NewLine)
        Return 0
    End Function
End Module
