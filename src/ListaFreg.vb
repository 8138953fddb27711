''' <summary>
''' Builds a payment grid for one activity and season from FregAttivita and totals it by month into
''' numbered labels. INIZIO first runs Cercacontrmese, then uses DsAtt, NmIstr and CosAtt for the
''' header and the monthly costs. It sums each member's payments per month in a dictionary keyed by
''' card number and resolves names from soci one member at a time. Importo turns stored amount text
''' into numbers. The buttons hand over to the print routines or back to Frequenze.
''' </summary>
Public Class ListaFreg

    ''' <summary>
    ''' Builds the yearly grid of the activity chosen on Frequenze for the season in its TextBox8:
    ''' one ListBox1 row per member "name|centre share|-|Oct|...|May|extra" (amounts paid per month),
    ''' Label2 = rows. Total labels by column (1 = centre share, 3..10 = October..May, 11 = year):
    ''' label(col+9) paid by the members, label(col+18) charged to the centre, label(col+28) due to the
    ''' instructor, label(col+53) paid to the instructor, label(col+62) still due.
    ''' </summary>
    Public Sub INIZIO()
        ' The index in this array is the grid column, so month names map to 3..10. Any name not
        ' listed gives -1, and an empty one gives 0; the col > 2 test drops both.
        Dim mesi() As String = {"", "", "", "OTTOBRE", "NOVEMBRE", "DICEMBRE", "GENNAIO", "FEBBRAIO", "MARZO", "APRILE", "MAGGIO"}
        Dim righe As New Dictionary(Of String, Double())
        ' Index 0 and 2 stay unused, 1 is the centre share, 3..10 the months and 11 the year
        ' total.
        Dim versato(11), centro(11) As Double
        Dim col, c As Integer
        Dim riga As String
        ListBox1.Items.Clear()
        Label2.Text = "0"
        For Each ctl As Control In Controls
            ' The pattern "Label[1-7]#" matches Label10 to Label79, so every total label is
            ' blanked, but the activity name is kept.
            If ctl.Name Like "Label[1-7]#" And ctl.Name <> "Label51" Then ctl.Text = ""
        Next
        ' at is the chosen activity slot 1..5 and is also the value matched in AttivitaSocio.
        at = 0
        If Frequenze.RadioButton1.Checked Then at = 1
        If Frequenze.RadioButton2.Checked Then at = 2
        If Frequenze.RadioButton3.Checked Then at = 3
        If Frequenze.RadioButton4.Checked Then at = 4
        If Frequenze.RadioButton5.Checked Then at = 5
        If at = 0 Then
            MsgBox("SCEGLI PRIMA L'ATTIVITA' ", MsgBoxStyle.OkOnly, "LISTA FREQUENZE")
            Exit Sub
        End If
        AnnoAtt = Frequenze.TextBox8.Text
        ' Closing first keeps Open from throwing if ConnessioneS was left open.
        ConnessioneS.Close()
        ConnessioneS.Open()
        Cercacontrmese()
        ConnessioneS.Close()
        Label51.Text = DsAtt
        ATTIVITAS = DsAtt
        TextBox5.Text = NmIstr
        TextBox8.Text = Now.Date

        Dim cmd As New OleDb.OleDbCommand("SELECT * From FregAttivita Where FregAttivita.AnnoAttivita=? and FregAttivita.AttivitaSocio=?")
        cmd.Parameters.AddWithValue("?", Frequenze.TextBox8.Text)
        cmd.Parameters.AddWithValue("?", CStr(at))
        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst1 = cmd.ExecuteReader
        While rst1.Read
            col = Array.IndexOf(mesi, rst1("MeseAttivita"))
            ' The card number is trimmed so padded values fall under one key. Each new member gets
            ' a zeroed 12-slot array.
            If Not righe.ContainsKey(Trim(rst1("TesseraSocio"))) Then righe.Add(Trim(rst1("TesseraSocio")), New Double(11) {})
            ' Only positive amounts in a month column are added, and several rows for the same
            ' member and month add up.
            If col > 2 And Importo(rst1("ImportoCentro")) > 0 Then righe(Trim(rst1("TesseraSocio")))(col) += Importo(rst1("ImportoCentro"))
        End While
        ConnessioneS.Close()

        For Each tess As String In righe.Keys
            ' If the member is not found in soci, the card number stays as the name.
            nomecli = tess
            Dim cmds As New OleDb.OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
            cmds.Parameters.AddWithValue("?", tess)
            ConnessioneS.Open()
            cmds.Connection = ConnessioneS
            rst1 = cmds.ExecuteReader
            While rst1.Read
                nomecli = rst1("NomeSocio")
            End While
            ConnessioneS.Close()
            riga = ""
            For col = 3 To 10
                ' A month with nothing paid leaves an empty cell and adds nothing to the centre
                ' share.
                If righe(tess)(col) > 0 Then
                    ' The centre pays what the member did not: the month's cost less the amount paid.
                    righe(tess)(1) += Importo(CosAtt(col - 2)) - righe(tess)(col)
                    ' Column 3 (October) uses CosAtt(1) and column 10 (May) uses CosAtt(8). For
                    ' example, a cost of 30,00 with 20,00 paid adds 10,00 to the member's share
                    ' and to that month's centre total.
                    centro(col) += Importo(CosAtt(col - 2)) - righe(tess)(col)
                    versato(col) += righe(tess)(col)
                    riga = riga & "|" & Format(righe(tess)(col), "##,##0.00")
                Else
                    riga = riga & "|"
                End If
            Next
            centro(1) += righe(tess)(1)
            ListBox1.Items.Add(nomecli & "|" & Format(righe(tess)(1), "##,##0.00") & "|-" & riga & "|")
        Next
        Label2.Text = ListBox1.Items.Count

        For c = 3 To 10
            versato(11) += versato(c)
            centro(11) += centro(c)
        Next
        ' Column 1 has a single total: label10 gets the sum of the member centre shares.
        Controls("label10").Text = Format(centro(1), "##,##0.00")
        For c = 3 To 11
            Controls("label" & c + 9).Text = Format(versato(c), "##,##0.00")
            Controls("label" & c + 18).Text = Format(centro(c), "##,##0.00")
            Controls("label" & c + 28).Text = Format(versato(c) + centro(c), "##,##0.00")
            ' Paid to the instructor is always written as 0, so the still-due column equals the
            ' due column.
            Controls("label" & c + 53).Text = Format(0, "##,##0.00")
            Controls("label" & c + 62).Text = Format(versato(c) + centro(c), "##,##0.00")
        Next
    End Sub

    ''' <summary>
    ''' Amounts are stored as text formatted by the current culture; blank or non-numeric text counts 0.
    ''' </summary>
    Private Function Importo(ByVal valore As Object) As Double
        ' A DBNull value fails IsNumeric and counts 0. Both checks follow the current culture, so
        ' "1.234,50" under Italian settings gives 1234.5.
        If IsNumeric(valore) Then Return CDbl(valore)
        Return 0
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Stampa_Attivita_Mese()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        StampaRicevIstruttore()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        RistRicevSocit()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Frequenze.Show()
        Me.Hide()
    End Sub

End Class
