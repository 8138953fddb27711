' Lists the members of one card year from the Soci and tessere tables and lets the user filter the
' list, print it, open a member in the Tesserament form or clear the year's activity flags. Each
' filter handler stores its choice in a shared variable (Tesseram for renewal state, AttivitaTes
' for activity or residence, AttivitaAff for affiliation) or in a range text box, then calls
' carica_lista, which rebuilds ListBox1 or ListBox2 and the count in Label5. The form shares
' ConnessioneS and the readers rst and rst2 with other code, so each query closes and reopens the
' connection before use. The shared provenienza value decides what a list selection does, and
' Azione set to "INIZIO" makes most filter handlers return without reloading.
Imports System.Data.OleDb
Partial Public Class ElencoTessere
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the opening state of the filters and loads the list once. While Azione stays
    ''' "INIZIO", the guarded radio handlers below return before reloading.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' lista tutte le tessere all'inizio del programma
        'inizializzo la variabile di appoggio che gestisce procedure legate all'avvio del programma
        'imposto la variabile ad inizio

        Azione = "INIZIO"
        'trasformo il button da titlo elenco delle tessere
        'nell'anno corrente
        Button1.Text = d.Year
        'modifica data 16/02/2015
        'aggiunto carica_lista() per evitare che all'avvio la list box 1 sia vuota
        TESS.Visible = False
        RadioButton4.Checked = True
        RadioButton8.Checked = True
        ATTIVI.Visible = False
        ORDINVISU.Visible = False
        ListBox2.Visible = False
        ListBox1.Visible = True
        RadioButton10.Checked = True
        AFFI.Visible = False
        Button5.Visible = False
        ' Runs after every filter and visibility flag above is set, so the first list uses those
        ' defaults.
        carica_lista()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' abbassa anno
        TextBox1.Text = TextBox1.Text - 1
        ' TextBox1 is converted to a number, reduced by one and stored back as text (e.g. "2015"
        ' becomes "2014"); the list is then rebuilt for that year.
        carica_lista()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' aumenta anno
        TextBox1.Text = TextBox1.Text + 1
        ' Same conversion upward: "2015" becomes "2016" before the reload.
        carica_lista()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'STAMPA IN PDF
        provenienza = "PDF"
        ' With provenienza set to "PDF", ListBox1_SelectedIndexChanged returns at once, so a later
        ' selection change there does not open the Tesserament form.
        pdf_listasoci()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click


        risposta = MsgBox("ATTENZIONE !!!!  Questa azione azzera tutte le attivita Motorie" & Chr(13) & " vuoi continuare   SI  /  NO ", MsgBoxStyle.YesNo, " CANCELLAZIONE ATTIVITA")
        ' Any other answer than No goes on to clear the activity flags.
        If risposta = MsgBoxResult.No Then Exit Sub
        ' The year in TextBox1 is the only year whose card rows the UPDATE below changes.
        annotessera = TextBox1.Text
        ' "ATTIVITANO" keeps ListBox1_SelectedIndexChanged from opening a member while this loop
        ' runs.
        provenienza = "ATTIVITANO"
        ' Label5 holds the combined entry count written by carica_lista, and it is one of the two
        ' bounds on the loop.
        nso = Label5.Text

        ' Dip is a 1-based position, so ListBox1 is read at Dip - 1.
        Dip = 1
        Do While Dip <= Val(nso) AndAlso Dip <= ListBox1.Items.Count
            MioDato = ListBox1.Items(Dip - 1)
            elem = Split(MioDato, "-")
            NumElem = UBound(elem)
            ' The second "-" field of a ListBox1 entry is the member code in both ListBox1 layouts
            ' that carica_lista writes.
            nnt = Trim(elem(1))


            'se trovi il socio nella lista trova la sua vecchia tessera
            'per recuperare l'anno dell'iscrizione e la tessera affiliazione
            ConnessioneS.Close()
            ' Selects every card row of the member, of any year. Each row found runs the same
            ' UPDATE, which is still limited to annotessera, so a member with three card rows gets
            ' that year's row set three times.
            Dim cmd As New OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=?")
            cmd.Parameters.AddWithValue("@CodiceTesSocio", Trim(nnt))

            ' The connection is closed and reopened for each member, so every query starts on a
            ' fresh connection.
            ConnessioneS.Open()
            cmd.Connection = ConnessioneS
            rst = cmd.ExecuteReader
            Do While rst.Read
                CodSoc = rst.Item("CodiceTesSocio")
                DataRinn = rst.Item("DataRinnovoTes")
                NumTessAff = rst.Item("TesseraAff")

                AttivPisc = "NO"
                AttivPale = "NO"
                AttivBallo = "NO"
                AttivGinn = "NO"
                AttivBGrup = "NO"
                ' Writes "NO" into the four activity columns of the member's card for the chosen
                ' year only.
                Dim vcmd02 As New OleDbCommand("UPDATE tessere SET tessere.AttPiscina=?, tessere.AttPalestra=?, tessere.AttBallo=?, tessere.AttBalliGru=? WHERE tessere.CodiceTesSocio= ? and tessere.AnnoTessera=?")
                vcmd02.Parameters.AddWithValue("@AttPiscina", AttivPisc)
                vcmd02.Parameters.AddWithValue("@AttPalestra", AttivPale)
                vcmd02.Parameters.AddWithValue("@AttBallo", AttivBallo)
                vcmd02.Parameters.AddWithValue("@AttBalliGru", AttivBGrup)
                vcmd02.Parameters.AddWithValue("@CodiceTesSocio", CodSoc)
                vcmd02.Parameters.AddWithValue("@AnnoTessera", annotessera)
                vcmd02.Connection = ConnessioneS
                vcmd02.ExecuteNonQuery()
            Loop
            ' Closing the connection ends the reader before the next member's query opens a new
            ' one.
            ConnessioneS.Close()
            Dip = Dip + 1
            ' Items are visited from the first up to Val(nso), with Label5 read as the number of
            ' listed members; the count and the list size are checked before each item.
            If Dip > Val(nso) Then Exit Do
        Loop

        ' Sets AttivitaTes back from the checked activity button, so the reload after the reset
        ' keeps the same activity filter.
        If RadioButton1.Checked = True Then AttivitaTes = "PISCINA"
        If RadioButton2.Checked = True Then AttivitaTes = "PALESTRA"
        If RadioButton3.Checked = True Then AttivitaTes = "BALLO"
        If RadioButton4.Checked = True Then AttivitaTes = "TUTTE"
        If RadioButton5.Checked = True Then AttivitaTes = "NESSUNA"
        If RadioButton6.Checked = True Then AttivitaTes = "BALLI GRUPPO"


        ' With every flag now "NO", any single activity filter returns only members without a card
        ' that year.
        carica_lista()

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Stops the blinking of the count once the user picks an entry.
        Timer1.Stop()
        'controlla l'stensione dell'elenco ponendo X= tutti gli elementi
        If provenienza = "ATTIVITANO" Then Exit Sub
        ' These provenienza values mark actions that run without the user picking a member, so no
        ' member is opened during them.
        If provenienza = "PDF" Then Exit Sub
        If provenienza = "TESSERAMENTO" Then Exit Sub
        If provenienza = "STAM" Then Exit Sub
        MioDato = ListBox1.SelectedItem
        If TextBox1.Text = "TUTTI" Then
            ' The split assumes that no field of the entry contains "-"; a name holding a hyphen
            ' would move the code to a later index.
            elem = Split(MioDato, "-")
            NumElem = UBound(elem)
            X = NumElem
        Else
            elem = Split(MioDato, "-")
            NumElem = UBound(elem)
            X = NumElem
        End If
        'se ho scelto l'elenco visualizzato name e codice  altrimenti name e num tessera
        If RadioButton10.Checked = True Then
            ' In the name-and-code layout, " (N)" is the marker carica_lista appends for members
            ' whose Soci year equals the listed year; removing it leaves the bare name.
            nome = Trim(Replace(elem(0), "(N)", ""))
            CODICE = Trim(elem(1))
        End If
        If RadioButton11.Checked = True Then
            nome = elem(0)
            annotes = Trim(elem(3))

        End If
        ' The year comes from Tesserament.TextBox9, not from this form's TextBox1. The shared
        ' nome, CODICE and anno set here are the values in place when ControllaSocio runs.
        anno = Tesserament.TextBox9.Text
        Tesserament.ControllaSocio()
        Me.Hide()
        Tesserament.Show()

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Timer1.Stop()
        ' Emptying the list to reload it selects nothing: no card is filled or shown.
        If ListBox2.SelectedIndex < 0 Then Exit Sub
        ' Under "TESSERAMENTO" the entry is used only when the bookings button is checked; in
        ' every other case nothing happens.
        If provenienza = "TESSERAMENTO" Then
            'se devo aggiornare il socio
            If RadioButton19.Checked = True Then

                Tesserament.nuovosoc()
                Tesserament.Label34.Visible = False
                DRinnovo = ""
                Rinnovo = ""
                pisc = ""
                pale = ""
                ballo = ""
                'se ho cliccato su un nome
                'lo devo mostrare nella finestra tesseramento

                MioDato = ListBox2.SelectedItem

                ' A booking entry reads "yyyymmdd - name - code - card", so its fields are the
                ' date key, name, code and card in that order.
                elem = Split(MioDato, "-")
                NumElem = UBound(elem)
                NumTessAff = Trim(elem(3))
                Dim NumTess = Trim(elem(0))
                nnt = Trim(elem(2))
                nome = Trim(elem(1))

                ' Turns the yyyymmdd key back into day/month/year, e.g. "20150216" gives
                ' "16/02/2015".
                DRinnovo = Mid(NumTess, 7, 2) & "/" & Mid(NumTess, 5, 2) & "/" & Mid(NumTess, 1, 4)

                Tesserament.TextBox1.Text = nome
                Tesserament.TextBox8.Text = (DRinnovo)
                Tesserament.Show()

                Tesserament.TextBox1.Focus()
            End If
        Else

            ' Every other origin is relabelled "ELENCOTESS" before RiempiScheda runs.
            provenienza = "ELENCOTESS"
            RiempiScheda()
        End If


    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        If RadioButton1.Checked = True Then
            ' Each single-activity filter makes the reset button available; only the "no activity"
            ' filter hides it.
            Button5.Visible = True
            AttivitaTes = "PISCINA"

            carica_lista()
        End If
    End Sub


    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        If RadioButton2.Checked = True Then
            Button5.Visible = True
            AttivitaTes = "PALESTRA"
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        If RadioButton3.Checked = True Then
            Button5.Visible = True
            AttivitaTes = "BALLO"
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        If RadioButton4.Checked = True Then
            ' Setting Checked from code does not raise Click, so this guard acts only on real or
            ' performed clicks while Azione is "INIZIO".
            If Azione = "INIZIO" Then Exit Sub
            Button5.Visible = True
            AttivitaTes = "TUTTE"
            carica_lista()
        End If



    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        If RadioButton5.Checked = True Then
            ' With no activity chosen there are no flags to reset, so the reset button is hidden.
            Button5.Visible = False
            AttivitaTes = "NESSUNA"
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        If RadioButton6.Checked = True Then
            Button5.Visible = True
            AttivitaTes = "BALLI GRUPPO"
            carica_lista()
        End If


    End Sub

    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        If RadioButton7.Checked = True Then
            Button5.Visible = False
            ATTIVI.Visible = False
            Tesseram = "NON RINNOVATE"
            ' Members without a renewal have no card date or number, so the view is forced to
            ' name-and-code and both sort options are disabled.
            RadioButton10.Checked = True
            ORDINVISU.Visible = False
            RadioButton22.Enabled = False
            RadioButton21.Enabled = False
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        If RadioButton8.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            Button5.Visible = False
            ' Renewed members have card data, so the sort options and the ATTIVI group become
            ' usable.
            Tesseram = "RINNOVATE"
            ATTIVI.Visible = True
            ORDINVISU.Visible = True
            RadioButton22.Enabled = True
            RadioButton21.Enabled = True
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        If RadioButton9.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            Button5.Visible = False
            ATTIVI.Visible = False
            Tesseram = "TUTTE"
            ' Mixing renewed and non-renewed members falls back to the name-and-code view, as for
            ' the non-renewed choice.
            RadioButton10.Checked = True
            ORDINVISU.Visible = False
            RadioButton22.Enabled = False
            RadioButton21.Enabled = False
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        If RadioButton10.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        If RadioButton11.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        If RadioButton12.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            Button5.Visible = False
            ATTIVI.Visible = True
            ' In carica_lista this keeps renewed members whose Soci year equals the year in
            ' TextBox1.
            Tesseram = "NUOVE"
            ORDINVISU.Visible = True
            RadioButton22.Enabled = True
            RadioButton21.Enabled = True
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        If RadioButton13.Checked = True Then
            RadioButton14.Checked = False
            ' Residence reuses AttivitaTes, so choosing it replaces any activity filter that was
            ' active.
            AttivitaTes = "SOLO RESIDENTI"
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        If RadioButton14.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            RadioButton13.Checked = False
            AttivitaTes = "TUTTI"
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
        If RadioButton15.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            RadioButton16.Checked = False
            RadioButton17.Checked = False
            RadioButton18.Checked = False
            RadioButton10.Checked = True
            ' carica_lista drops cards whose number field is "NO". The view is also forced to
            ' name-and-code.
            AttivitaAff = "AFFIGLIAZIONESI"
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.Click
        If RadioButton16.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            RadioButton15.Checked = False
            RadioButton17.Checked = False
            RadioButton18.Checked = False
            ' Keeps only cards whose number field is exactly "NO".
            AttivitaAff = "AFFIGLIAZIONENO"
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.Click
        If RadioButton17.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            RadioButton15.Checked = False
            RadioButton16.Checked = False
            RadioButton18.Checked = False
            ' carica_lista tests only the two values above, so this choice applies no affiliation
            ' filter.
            AttivitaAff = "AFFIGLIAZIONE"
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.Click
        If RadioButton18.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            ' Selecting this button makes carica_lista key ListBox2 entries on the card number.
            carica_lista()
        End If
    End Sub

    Private Sub RadioButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.Click
        If RadioButton19.Checked = True Then
            If Azione = "INIZIO" Then Exit Sub
            Button5.Visible = False
            ' Bookings are tessere rows whose card field holds "PROPOSTA"; carica_lista lists them
            ' in ListBox2 under a date key.
            Tesseram = "PROPOSTA"

            ATTIVI.Visible = True
            ORDINVISU.Visible = True
            RadioButton22.Enabled = False

            carica_lista()
        End If
    End Sub

    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click
        Timer1.Stop()
        'stampa in pdf
        provenienza = "STAM"
        ' As with the PDF button, "STAM" makes ListBox1_SelectedIndexChanged return early.
        pdf_listasoci()

    End Sub

    Private Sub Uscita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita.Click
        ' Leaving re-enables Paginiz and hands control back to the Tesserament form.
        Paginiz.Enabled = True
        Tesserament.Label34.Visible = False
        Me.Hide()
        Tesserament.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Label1 is a tick counter; its parity picks the colour, e.g. tick 4 gives BurlyWood and
        ' tick 5 gives Cyan, so the count in Label5 blinks.
        Label1.Text = Val(Label1.Text) + 1
        punto = CInt(Label1.Text)
        If (punto And 1) = 0 Then
            Label5.BackColor = Color.BurlyWood
        Else
            Label5.BackColor = Color.Cyan

        End If


    End Sub


    Private Sub TextBox2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Validated
        TextBox2.Text = UCase(TextBox2.Text)
    End Sub

    Private Sub TextBox3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Validated
        TextBox3.Text = UCase(TextBox3.Text)
        If TextBox3.Text <> "" And TextBox2.Text <> "" Then
            ' Compares only the first character codes: a start of "M" and an end of "C" (67 < 77)
            ' clears the end initial, so the range never runs backwards.
            If Asc(TextBox3.Text) < Asc(TextBox2.Text) Then
                TextBox3.Text = ""
            End If
        End If
    End Sub

    Private Sub RadioButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.Click
        If RadioButton20.Checked = True Then
            ' Shows one range group and clears every range box, so only the newly chosen range can
            ' filter the list.
            GroupBox2.Visible = True
            GroupBox1.Visible = False
            GroupBox3.Visible = False
            azzera()
            ListBox3.Visible = False
            RadioButton10.Checked = True
        End If
    End Sub

    Private Sub RadioButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton21.Click

        If RadioButton21.Checked = True Then
            GroupBox1.Visible = True
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            azzera()
            ListBox3.Visible = False
            ' PerformClick raises RadioButton11's Click, which reloads the list unless Azione is
            ' "INIZIO".
            RadioButton11.PerformClick()
        End If
    End Sub

    Private Sub RadioButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton22.Click
        If RadioButton22.Checked = True Then
            GroupBox3.Visible = True
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            azzera()
            ' ListBox3 supplies the card numbers for the range, and the card-number sort is
            ' selected with it.
            ListBox3.Visible = True
            RadioButton18.Checked = True

        End If
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' TextBox4 holds the start of the renewal-date range.
        TextBox4.Text = DateTimePicker1.Value
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        TextBox5.Text = DateTimePicker2.Value
        If IsDate(TextBox5.Text) And IsDate(TextBox4.Text) Then
            ' An end date earlier than the start date is cleared, so carica_lista's date test
            ' needs both bounds again.
            If CDate(TextBox5.Text) < CDate(TextBox4.Text) Then
                TextBox5.Text = ""
            End If
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Reloads only when both initials are set; carica_lista ignores a half-filled range
        ' anyway.
        If TextBox2.Text = "" Or TextBox3.Text = "" Then Exit Sub
        carica_lista()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' TextBox7 is the lower card number and TextBox6 the upper one.
        If TextBox7.Text = "" Or TextBox6.Text = "" Then Exit Sub
        carica_lista()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If TextBox4.Text = "" Or TextBox5.Text = "" Then Exit Sub
        carica_lista()
    End Sub

    ''' <summary>
    ''' Clears the three ranges together; carica_lista skips a range when either end is empty.
    ''' </summary>
    Public Sub azzera()
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Drops every range choice and reloads with no range filter.
        RadioButton20.Checked = False
        RadioButton21.Checked = False
        RadioButton22.Checked = False
        GroupBox3.Visible = False
        GroupBox1.Visible = False
        GroupBox2.Visible = False
        azzera()
        ListBox3.Visible = False
        carica_lista()
    End Sub


    ''' <summary>
    ''' Fills ListBox3 with the card field of every tessere row of the year, including rows whose
    ''' field holds text rather than a number.
    ''' </summary>
    Public Sub CaricaTessere()
        ConnessioneS.Close()
        ListBox3.Items.Clear()
        anno = TextBox1.Text
        ConnessioneS.Close()
        Dim cmd As New OleDbCommand("SELECT * From tessere Where  tessere.AnnoTessera=?")
        ' Val reads only the leading digits of the year, e.g. "2015" and "2015a" both query
        ' "2015".
        cmd.Parameters.AddWithValue("@AnnoTessera", CStr(Val(anno)))
        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst = cmd.ExecuteReader
        Do While rst.Read

            NumTessAff = rst.Item("TesseraAff")
            ListBox3.Items.Add(NumTessAff)
        Loop
        ConnessioneS.Close()


    End Sub

    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        MioDato = ListBox3.SelectedItem
        ' The first pick sets the lower bound; later picks set the upper bound, which is cleared
        ' when it is numerically lower, e.g. lower 120 and pick 95.
        If TextBox7.Text <> "" Then
            TextBox6.Text = MioDato
            If Val(TextBox6.Text) < Val(TextBox7.Text) Then
                TextBox6.Text = ""
            End If

        Else
            TextBox7.Text = MioDato
        End If

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Emptying both bounds makes the next ListBox3 pick start a new lower bound.
        TextBox6.Text = ""
        TextBox7.Text = ""
    End Sub

    Private Sub TextBox5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Validated
        ' Same date-order check as the picker, for a date typed by hand.
        If IsDate(TextBox5.Text) And IsDate(TextBox4.Text) Then
            If CDate(TextBox5.Text) < CDate(TextBox4.Text) Then
                TextBox5.Text = ""
            End If
        End If
    End Sub


    ''' <summary>
    ''' Looks up the card of CODICE for year anno. ConnessioneS must already be open, because this
    ''' method does not open it.
    ''' </summary>
    Public Sub Controllo_Tesseramento()
        ' Blanks the results first, so a member with no card that year leaves them empty; TESS_TO
        ' is set only on a match and is not reset here.
        CodSoc = ""
        annotessera = ""
        DataRinn = ""
        Dim cmd2 As New OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and tessere.AnnoTessera=?")
        cmd2.Parameters.AddWithValue("@CodiceTesSocio", Trim(CODICE))
        cmd2.Parameters.AddWithValue("@AnnoTessera", Trim(anno))
        cmd2.Connection = ConnessioneS
        rst2 = cmd2.ExecuteReader
        Do While rst2.Read()
            NumTessAff = ""
            TAF = ""
            CodSoc = rst2("CodiceTesSocio")
            annotessera = rst2("AnnoTessera")
            DataRinn = rst2("DataRinnovoTes")
            NumTessAff = rst2("TesseraAff")
            TESS_TO = "OK"

        Loop
    End Sub

    ''' <summary>
    ''' Holds the tick count read back from Label1 for the parity test.
    ''' </summary>
    Dim punto As Integer

    ''' <summary>
    ''' Lists the members for year TextBox1 with the filters Tesseram, AttivitaTes, AttivitaAff and
    ''' the ranges TextBox2/3 (initials), TextBox4/5 (renewal dates), TextBox7/6 (card numbers).
    ''' ListBox1 (RadioButton10): "name [(N) ]- code - year - date - card", or
    ''' "name - code - * Tessera ancora non Rinnovata *". ListBox2: "key - name - code - year - date -
    ''' card - gym - dance" with key yyyymmdd (RadioButton11) or the card (RadioButton18); bookings
    ''' (RadioButton19): "yyyymmdd - name - code - card".
    ''' </summary>
    Public Sub carica_lista()
        ' Maps each trimmed member code to that year's card: date, card number, then the pool,
        ' gym, dance and group-dance flags. A code repeated in the table keeps its last row.
        Dim tes As New Dictionary(Of String, Object())
        Dim t As Object() = Nothing
        Dim rinn As Boolean
        Dim nuovo As String
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ConnessioneS.Close()
        Dim cmd As New OleDbCommand("SELECT * From tessere Where tessere.AnnoTessera=?")
        cmd.Parameters.AddWithValue("@AnnoTessera", Trim(TextBox1.Text))
        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst = cmd.ExecuteReader
        Do While rst.Read
            tes(Trim(rst("CodiceTesSocio"))) = New Object() {rst("DataRinnovoTes"), Trim(rst("TesseraAff")), rst("AttPiscina"), rst("AttPalestra"), rst("AttBallo"), rst("AttBalliGru")}
        Loop
        ' The first reader is closed before the Soci query reuses the same open connection.
        rst.Close()
        Dim cmd1 As New OleDbCommand("SELECT * From Soci")
        cmd1.Connection = ConnessioneS
        rst = cmd1.ExecuteReader
        Do While rst.Read
            nome = rst("NomeSocio")
            CODICE = Trim(rst("CodiceSocio"))
            ' rinn is True only when the member has a card row for the listed year, and t then
            ' holds that card.
            rinn = tes.TryGetValue(CODICE, t)
            ' A booking is listed only under PROPOSTA and otherwise counts as not renewed.
            If Tesseram = "PROPOSTA" Then
                If Not rinn OrElse t(1) <> "PROPOSTA" Then Continue Do
            Else
                If rinn AndAlso t(1) = "PROPOSTA" Then rinn = False
                If Tesseram = "NON RINNOVATE" And rinn Then Continue Do
                If (Tesseram = "RINNOVATE" Or Tesseram = "NUOVE") And Not rinn Then Continue Do
                ' For "NUOVE", the member's own AnnoTessera in Soci must equal the listed year.
                If Tesseram = "NUOVE" And Trim(rst("AnnoTessera")) <> Trim(TextBox1.Text) Then Continue Do
            End If
            ' Activity, affiliation, date and card filters apply only to renewed members, so with
            ' "TUTTE" and an activity chosen, every non-renewed member still appears.
            If rinn Then
                ' Only the first two characters are compared, so any flag that begins with "SI"
                ' counts as enrolled.
                If AttivitaTes = "PISCINA" And Strings.Left(t(2), 2) <> "SI" Then Continue Do
                If AttivitaTes = "PALESTRA" And Strings.Left(t(3), 2) <> "SI" Then Continue Do
                If AttivitaTes = "BALLO" And Strings.Left(t(4), 2) <> "SI" Then Continue Do
                If AttivitaTes = "BALLI GRUPPO" And Strings.Left(t(5), 2) <> "SI" Then Continue Do
                ' "NESSUNA" drops a card carrying any of the four activity flags.
                If AttivitaTes = "NESSUNA" And (Strings.Left(t(2), 2) = "SI" Or Strings.Left(t(3), 2) = "SI" Or Strings.Left(t(4), 2) = "SI" Or Strings.Left(t(5), 2) = "SI") Then Continue Do
                If AttivitaAff = "AFFIGLIAZIONESI" And t(1) = "NO" Then Continue Do
                If AttivitaAff = "AFFIGLIAZIONENO" And t(1) <> "NO" Then Continue Do
                ' The date range is inclusive and applies only when both boxes hold valid dates.
                If IsDate(TextBox4.Text) And IsDate(TextBox5.Text) Then
                    If CDate(t(0)) < CDate(TextBox4.Text) Or CDate(t(0)) > CDate(TextBox5.Text) Then Continue Do
                End If
                If TextBox6.Text <> "" And TextBox7.Text <> "" Then
                    ' Card numbers are compared with Val: with the range 100 to 200, card "150"
                    ' passes and "NO" (value 0) is dropped.
                    If Val(t(1)) < Val(TextBox7.Text) Or Val(t(1)) > Val(TextBox6.Text) Then Continue Do
                End If
            End If
            ' Residence is checked for every member, renewed or not, against Citta_Ce without
            ' regard to case.
            If AttivitaTes = "SOLO RESIDENTI" And UCase(Trim(rst("CittaSocio"))) <> UCase(Trim(Citta_Ce)) Then Continue Do
            If TextBox2.Text <> "" And TextBox3.Text <> "" Then
                ' The initial range is inclusive on the first letter, e.g. with A to C, "Bianchi"
                ' is kept and "Dossi" is dropped.
                If UCase(Strings.Left(Trim(nome), 1)) < Strings.Left(TextBox2.Text, 1) Or UCase(Strings.Left(Trim(nome), 1)) > Strings.Left(TextBox3.Text, 1) Then Continue Do
            End If
            ' The bookings layout is tested first, so it wins over the other views.
            If RadioButton19.Checked Then
                ListBox2.Items.Add(Format(CDate(t(0)), "yyyyMMdd") & " - " & nome & " - " & CODICE & " - " & t(1))
            ElseIf Not rinn Then
                ListBox1.Items.Add(nome & " - " & CODICE & " - * Tessera ancora non Rinnovata *")
            ElseIf RadioButton10.Checked Then
                nuovo = ""
                ' Marks members whose Soci year equals the listed year;
                ' ListBox1_SelectedIndexChanged strips this marker again.
                If Trim(rst("AnnoTessera")) = Trim(TextBox1.Text) Then nuovo = " (N)"
                ListBox1.Items.Add(nome & nuovo & " - " & CODICE & " - " & TextBox1.Text & " - " & t(0) & " - " & t(1))
            ElseIf RadioButton18.Checked Then
                ' Pads the card number to six characters, e.g. "42" becomes "    42", so keys of
                ' different lengths line up and compare like numbers.
                ListBox2.Items.Add(Strings.Right(Space(6) & t(1), 6) & " - " & nome & " - " & CODICE & " - " & TextBox1.Text & " - " & t(0) & " - " & t(1) & " - " & t(3) & " - " & t(4))
            Else
                ' The yyyymmdd key makes the text of the entries compare in date order.
                ListBox2.Items.Add(Format(CDate(t(0)), "yyyyMMdd") & " - " & nome & " - " & CODICE & " - " & TextBox1.Text & " - " & t(0) & " - " & t(1) & " - " & t(3) & " - " & t(4))
            End If
        Loop
        ConnessioneS.Close()
        ' ListBox2 is shown only when it has entries; otherwise ListBox1 is shown, even if it is
        ' empty.
        ListBox2.Visible = ListBox2.Items.Count > 0
        ListBox1.Visible = Not ListBox2.Visible
        ' The total that Button5 reads back from Label5 as its loop bound.
        Label5.Text = ListBox1.Items.Count + ListBox2.Items.Count
        Label6.Text = "SOCI CON TESSERE " & Tesseram & " ANNO " & TextBox1.Text & " - ATTIVITA' " & AttivitaTes
        ' Starts the blinking of the count, which stops again when an entry is picked.
        Timer1.Start()
    End Sub

End Class
