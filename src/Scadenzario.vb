' Declares part of the Scadenzario class: a Windows shell function, late-bound fields, and aliases
' for the Word and Excel interop libraries.
Imports System.Data.SqlClient
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class Scadenzario
    ''' <summary>
    ''' Binds to the ANSI ShellExecute entry point in shell32, which opens a file using the verb
    ''' given in lpOperation.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Long, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long

    ''' <summary>
    ''' The single As clause types every listed name as Object, so all these private fields are
    ''' late-bound.
    ''' </summary>
    Dim Docum, ange, CdSp, pagato, NSC, ini, modalpag, ninser, rz As Object

End Class
