' Stand-in for the Windows desktop shell ("Shell.Application", driven through COM automation), a host that can't be had here.
' CreateObject("Shell.Application") makes it: Mono's CreateObject looks for a class of the program with that ProgId.
' Only ShellExecute, which the program calls to open a picture, document or folder: it hands it to the desktop's opener
' (Process.Start with the shell: xdg-open on Linux, the file's associated program on Windows), or tells the user it is missing.

<System.Runtime.InteropServices.ProgId("Shell.Application")>
Public Class ShellApplication
    Public Sub ShellExecute(ByVal File As Object, Optional ByVal vArgs As Object = "", Optional ByVal vDir As Object = "", Optional ByVal vOperation As Object = "", Optional ByVal vShow As Object = 1)
        ' The program builds its paths with "\"; the opener needs the system's own separator.
        Dim percorso = Replace(CStr(File), "\", IO.Path.DirectorySeparatorChar)
        ' As the shell does, a missing file is told to the user and nothing is raised to the caller.
        If Not IO.File.Exists(percorso) AndAlso Not IO.Directory.Exists(percorso) Then
            MessageBox.Show("Impossibile trovare '" & percorso & "'. Verificare che il nome sia corretto e riprovare.", percorso, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Mono 6.8 hands a document to no opener by itself (mono/mono#17204), so xdg-open is named here.
        If IO.Path.DirectorySeparatorChar = "/"c Then Process.Start("xdg-open", """" & percorso & """") Else Process.Start(percorso)
    End Sub
End Class
