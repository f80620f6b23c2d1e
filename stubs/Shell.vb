' Stand-in for Microsoft.VisualBasic's Shell, built only where the program is not built on Windows
' (see BatchMaker.vbproj): Mono's Shell starts no .cmd file. This one, with the same signature and
' found first in the program's namespace, starts `cmd /c` with the file, as Windows does for a .cmd
' file (here cmd is stubs/cmd, found on PATH), and waits for it when asked.
Module ShellCmd

    Public Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        Dim Interpreteur As Process = Process.Start(New ProcessStartInfo("cmd", "/c """ & PathName & """") With {.UseShellExecute = False})
        ' As Microsoft.VisualBasic's Shell: 0 once a waited-for program has ended, else its process ID.
        If Wait AndAlso Interpreteur.WaitForExit(Timeout) Then Return 0
        Return Interpreteur.Id
    End Function

End Module
