' Designer-generated partial class for a Windows Forms window. It holds the window's panels, group
' boxes, labels, text boxes, buttons, picture boxes and list boxes as fields, along with a few
' untyped fields and Win32 API declarations that the rest of the class can call. The constructor
' runs InitializeComponent when the form is created. Dispose releases the component container
' before handing cleanup to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Paginiz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components owned by the form; it can be Nothing, which is why
    ''' Dispose checks it before calling it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring controls WithEvents lets methods bind to their events through Handles clauses.
    ''' Assigning a new control to one of these fields moves those handlers onto the new instance.
    ''' </summary>
    Friend WithEvents PannelloEventi As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents EventoPross As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents AnnGest As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents InfPass As System.Windows.Forms.GroupBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button68 As System.Windows.Forms.Button
    Friend WithEvents Button67 As System.Windows.Forms.Button
    Friend WithEvents Button66 As System.Windows.Forms.Button
    Friend WithEvents Button65 As System.Windows.Forms.Button
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' These three panels sit side by side in the declarations but are separate controls, each with
    ''' its own events.
    ''' </summary>
    Friend WithEvents ACCESSOPRIMO As System.Windows.Forms.Panel
    Friend WithEvents ACCESSO As System.Windows.Forms.Panel
    Friend WithEvents AccessoMod As System.Windows.Forms.Panel
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Compleanni As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents label28 As System.Windows.Forms.Label
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Stampa As System.Windows.Forms.Button
    Friend WithEvents ComplGiorno As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Cercasoci As System.Windows.Forms.Panel
    Friend WithEvents OP_SCELTA As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label

    ''' <summary>
    ''' These fields are declared without an As clause, so with Option Strict Off they are typed
    ''' Object and any value assigned to them is used through late binding.
    ''' </summary>
    Private lung, an, FPath, Decesso 'VARIABILI DI LETTURA DATI PAGINIZ
    ''' <summary>
    ''' Also untyped, so it is Object as well. Code that reads it must convert the value itself.
    ''' </summary>
    Private MenuI 'VARIABILI PER CONTROLLO FUNZIONI

#Region "WINDOWSAPI"
    ''' <summary>
    ''' The Alias binds to the ANSI entry point, so the String arguments are marshalled as ANSI
    ''' text. A return value greater than 32 means the shell accepted the request.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As IntPtr, _
                                                                                       ByVal lpOperation As String, _
                                                                                       ByVal lpFile As String, _
                                                                                       ByVal lpParameters As String, _
                                                                                       ByVal lpDirectory As String, _
                                                                                       ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' Takes no arguments and returns the handle of the active window that belongs to the calling
    ''' thread.
    ''' </summary>
    Private Declare Function GetActiveWindow Lib "user32" () As Long

    ''' <summary>
    ''' Copies up to cch characters of a window's title into lpString. The caller must pass a buffer
    ''' that is already sized, because the text is written into the buffer's storage.
    ''' </summary>
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hwnd As Long, _
                                                                                    ByVal lpString As String, _
                                                                                    ByVal cch As Long) As Long

    ''' <summary>
    ''' hWndInsertAfter sets the window's place in the Z order. The bits in wFlag tell the call
    ''' which of the position, size and order arguments to ignore.
    ''' </summary>
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As IntPtr, _
                                                            ByVal hWndInsertAfter As IntPtr, _
                                                            ByVal X As Integer, _
                                                            ByVal Y As Integer, _
                                                            ByVal cx As Integer, _
                                                            ByVal cy As Integer, _
                                                            ByVal wFlag As Integer) As Integer
#End Region

    ''' <summary>
    ''' The form has no controls until InitializeComponent has run, so any extra setup that touches
    ''' the controls has to come after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base Form cleanup runs even if disposing the components
        ' throws.
        Try
            ' disposing is False when cleanup comes from the finalizer, and managed components
            ' must not be touched in that case. The Nothing check covers forms that never created
            ' a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on so that Form releases its own handle and child controls
            ' along the same path.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
