' Stand-in for the Windows desktop shell ("Shell.Application", driven through COM automation), a host that can't be had here.
' CreateObject("Shell.Application") makes it: Mono's CreateObject looks for a class of the program with that ProgId.
' Only ShellExecute, which Paginiz's EventoPross picture calls: it hands the file to the desktop's opener
' (Process.Start with the shell: xdg-open on Linux, the file's associated program on Windows).

<System.Runtime.InteropServices.ProgId("Shell.Application")>
Public Class ShellApplication
    Public Sub ShellExecute(ByVal File As Object, Optional ByVal vArgs As Object = "", Optional ByVal vDir As Object = "", Optional ByVal vOperation As Object = "", Optional ByVal vShow As Object = 1)
        ' The program builds its paths with "\"; the opener needs the system's own separator.
        Process.Start(Replace(CStr(File), "\", IO.Path.DirectorySeparatorChar))
    End Sub
End Class
