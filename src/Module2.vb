' General helpers for the forms: a Choose demo, a Main that splits the current date and time into
' parts and computes a year difference, a recursive reset of combo box selections, an empty stub
' and the unauthorized-operator warning.
Imports System.Data.OleDb
Module Module2
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Long, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long

    Sub provaarray()
        Dim a As String
        Dim cont1 As Double = 3
        ' Choose is 1-based, so index 3 returns "terzo" here and "mercoledì" below.
        a = Choose(cont1, "primo", "secondo", "terzo", "quarto", "quinto", "sesto", "settimo")
        Dim cont2 As Double = 3
        Dim b As String
        b = Choose(cont2, "lunedì", "martedì", "mercoledì", "giovedì", "venerdì", "sabato", "domenica")
        MsgBox("Il " & a & " giorno è " & b)


    End Sub

    Public Sub Main()

        Dim daData As String
        Dim aData As String
        Dim tipocalcolo As String

        Dim dataOdierna As DateTime
        dataOdierna = Now
        Dim dataOdierna_slo As Date
        dataOdierna_slo = dataOdierna.Date
        Dim diagior, mesg, alags As Byte
        Dim oresg As TimeSpan
        Dim hnow, minow, secno As Byte
        Dim anno As Short
        'ora di sistema
        oresg = dataOdierna.TimeOfDay
        'data di sistema
        diagior = dataOdierna.Day
        mesg = dataOdierna.Month
        anno = dataOdierna.Year
        hnow = dataOdierna.Hour
        minow = dataOdierna.Minute
        secno = dataOdierna.Second
        ' Assigning a date to a String variable converts it using the current culture's date
        ' format.
        aData = dataOdierna.AddDays(15)
        datnasccli = "27/05/1951"
        daData = dataOdierna.Date
        ' DateDiff with DateInterval.Year counts calendar-year boundaries, not completed years:
        ' from 27/05/1951 to any day of 2024 it returns 73. Date.Parse reads "27/05/1951" in the
        ' current culture, so that culture must use day-first order.
        tipocalcolo = DateDiff(DateInterval.Year, Date.Parse(datnasccli), Date.Parse(daData))

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first. A ComboBox gets SelectedIndex -1, which clears its
    ''' selection, and that ComboBox's own children are not visited.
    ''' </summary>
    Public Sub ClearComboBox(ByVal ctl As Control)
        Dim cbo As ComboBox = TryCast(ctl, ComboBox)

        If cbo IsNot Nothing Then
            'se la condizione è verificata allora
            cbo.SelectedIndex = -1
            ' altrimenti se

        ElseIf ctl.Controls.Count > 0 Then
            For i As Integer = 0 To ctl.Controls.Count - 1
                ClearComboBox(ctl.Controls(i))
            Next

        End If
        'fine del codice da eseguire se la condizione è verificata

    End Sub
    Public Sub vedipdf_incartella()
    End Sub

    ''' <summary>
    ''' Shown when the logged-in operator lacks the AttivoFlagN a function needs.
    ''' </summary>
    Public Sub NoAutorizzazione()
        ' MsgBoxStyle.Critical shows the stop icon, and the call blocks until the operator closes
        ' the box.
        MsgBox("ATTENZIONE !!!  Operatore NON autorizzato a questa funzione", MsgBoxStyle.Critical, "CONTROLLO OPERATORE")
    End Sub

End Module
