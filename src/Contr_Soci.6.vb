' Runs an event-booking window. ConfermaAzione takes the event typed in TextBox16 and reads its
' note from noteprest. It then fills the amount and booking-number fields and opens the event's
' own .mdb archive, creating the file when it is absent. The list-box click handlers copy a picked
' entry into the fields, and ListBox3 also fetches a receipt's PrimaNota row to reprint it. The
' remaining handlers switch between new-event, edit and non-member modes by toggling visibility
' and setting the shared flags Azione and provenienza, which later steps read. Each query shown
' reuses the shared Connessione, opening it just before the reader and closing it after the loop.
Imports System.Data.OleDb

Partial Public Class Contr_Soci
    Inherits System.Windows.Forms.Form

    Sub ConfermaAzione()
        ' Closing first lets the Open further down succeed even if an earlier step left the shared
        ' connection open, since OleDbConnection.Open throws on an open connection and Close on a
        ' closed one does nothing.
        Connessione.Close()

        Button6.Visible = False
        USCITA.Visible = True
        ' With no event name only the Button6/USCITA swap above takes effect.
        If TextBox16.Text = "" Then
            'NON HO ANCORA SELEZIONATO IL NUOVO EVENTO CHE MI INTERESSA
        Else
            ComboBox1.Enabled = True
            NumIban = TextBox49.Text
            Dim cmd As New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
            ' Only the first four characters of TextBox17 are matched, so "0012 Trip" looks up
            ' CodicePrest "0012".
            cmd.Parameters.AddWithValue("@CodicePrest", Mid(TextBox17.Text, 1, 4))
            Connessione.Open()
            cmd.Connection = Connessione
            rst = cmd.ExecuteReader

            ' With several matches the last row's values are kept; with none the resets inside the
            ' loop never run and the four variables keep whatever they held before.
            Do While rst.Read
                NumePre = ""
                NotaPre = ""
                VoceCosti = ""
                TipoPre = ""

                NumePre = rst("CodicePrest")
                NotaPre = rst("Notaprest")
                VoceCosti = rst("VoceCostoPrest")
                TipoPre = rst("Movimento")
            Loop
            Connessione.Close()
            TextBox9.Text = NumePre
            TextBox10.Text = NotaPre
            ' CSng reads the text with the current culture and throws on non-numeric text; the
            ' format then adds thousand separators and two decimals, so 1234.5 shows as 1.234,50
            ' under a comma-decimal culture.
            cifra = CSng(TextBox20.Text)
            TextBox13.Text = Format(cifra, "##,##0.00")
            ' The management year follows the event's year.
            Me.TextBox23.Text = Me.TextBox34.Text
            ' Val stops at the first character it cannot read and uses a period as decimal point,
            ' so "0,00" gives 0 and "12,50" gives 12; the single-room control appears only when
            ' both values are positive.
            If Val(TextBox38.Text) > 0 And Val(MaggiorCam) > 0 Then
                CamSing.Visible = True
            Else
                CamSing.Visible = False
            End If
            Label1.Text = "Inser. prenotaz. " + TextBox16.Text
            TitoloEvent.Visible = False
            TextBox9.Enabled = False
            TextBox10.Enabled = False
            evento = ""
            evento = Trim(TextBox16.Text)
            ' A checked CheckBox2 preselects RadioButton1; otherwise both transport choices are
            ' cleared and MezzoSpost hidden.
            If CheckBox2.Checked = True Then
                RadioButton1.Checked = True
            Else
                MezzoSpost.Visible = False
                RadioButton1.Checked = False
                RadioButton2.Checked = False
            End If
            ' Each event has its own archive at CartelArchiv plus the trimmed event name plus
            ' ".mdb"; Dir returns an empty string when no such file exists, which sends control to
            ' creation.
            EventoStraord = CartelArchiv + evento + ".mdb"
            If Dir(EventoStraord) <> "" Then
                'evento già iniziato:cioè difile già esistente
                Archivio = evento + ".mdb"
                apreconnessioneE()
            Else
                provenienza = "creazione"
                Label30.Text = provenienza
                CreaDbEvento()
                MsgBox("L'archivio " + evento + ".mdb è stato creato ed è privo di dati")
                inizia()
                pulisci_text()
            End If
            controlla_incasso()
            Stampa.Visible = False
            NonSoc.Visible = True
            AnnStra.Visible = True
            ' The next booking number is numprenot + 1 padded with zeros to four characters, e.g.
            ' 7 becomes "0008"; 10000 or more is left as is.
            TextBox30.Text = numprenot + 1
            Do Until Len(TextBox30.Text) >= 4
                TextBox30.Text = "0" + TextBox30.Text
            Loop
            Button1.Visible = True
            VediElenco.Visible = True
            Button2.Visible = True

            ' Amounts are kept as raw field text in shared variables for the steps that follow.
            QuotaPartec = TextBox20.Text
            QuotaAcconto = TextBox37.Text
            MaggiorazioneCamera = TextBox38.Text
            ScontoSocio = TextBox26.Text
            MaggioreSconto = TextBox28.Text

            ' Cancel mode hides the booking buttons shown just above, lists payers in ListBox4,
            ' and keeps the old title in titolovecc before ModificaTitoli runs with MezTrasp set
            ' to "ANNULLATO".
            If Azione = "ANNULLA" Then
                Label1.Text = "ANNULLA L'EVENTO " + TextBox16.Text
                ListBox4.Visible = True
                trovapaganti()
                VediElenco.Visible = False
                NonSoc.Visible = False
                Button2.Visible = False
                Button1.Visible = False
                Stampa.Visible = False
                MezTrasp = "ANNULLATO"
                titolovecc = Titolo
                ModificaTitoli()
            Else
                TextBox1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Items are expected as at least three "-" parts: "abc-def-0042" puts "0042" in TextBox3 and
    ''' "ABC - def" in TextBox4.
    ''' </summary>
    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        nc = ListBox1.TopIndex
        elem = Split(ListBox1.SelectedItem, "-")
        NumElem = UBound(elem)
        TextBox3.Text = elem(2)
        TextBox4.Text = UCase(Trim(elem(0))) + " - " + elem(1)
        ListBox1.Visible = False

    End Sub

    ''' <summary>
    ''' CodClieEve is tested while it still holds the previous value, so "NONS" routes the lookup to
    ''' non-members; it is re-read from TextBox7 afterwards.
    ''' </summary>
    Private Sub ListBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.Click
        nome = ListBox2.SelectedItem
        ListBox2.Visible = False
        TextBox1.Text = nome

        provenienza = "LISTA"
        'non trovo il codice nella selezione è perchè era un Nonsocio
        If CodClieEve = "NONS" Then
            CercaNonSocio()
        Else
            trovanomesocio()
        End If
        CodClieEve = TextBox7.Text
        ' An empty code skips the credit search.
        If CodClieEve <> "" Then
            Azione = "CONTRIBUTI"
            SocCred = CodClieEve
            Cerca_CreditoSoci()
        End If
    End Sub

    ''' <summary>
    ''' Items are split on "*": part 0 is the date; member items carry the code in part 2 and
    ''' receipt in part 3, non-member items the receipt in part 2.
    ''' </summary>
    Private Sub ListBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.Click
        Ricevuta = ListBox3.SelectedItem
        ListBox3.Visible = False
        MioDato = Ricevuta
        elem = Split(MioDato, "*")
        NumElem = UBound(elem)


        ' CSocio is tested before it is overwritten, so the previous selection decides how this
        ' item's parts are read.
        If CSocio <> "NONS" Then
            CSocio = Trim(elem(2))
            AnnoGest = TextBox23.Text
            CodGrup = TextBox24.Text
            ricev = Trim(elem(3))
            DataMovimento = elem(0)
        Else
            DataMovimento = elem(0)
            ricev = Trim(elem(2))
            CodGrup = TextBox24.Text
        End If
        X = NumElem
        ' "NONS" gives Val 0, so it falls to the second query, which omits the member code and
        ' filters only by date, group and receipt.
        If Val(CSocio) > 0 Then
            Dim cmd As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.CodiceSocioMov=? and PrimaNota.DataMov=? and PrimaNota.CodiceGruppo=? and PrimaNota.RicevutaStra=?")
            cmd.Parameters.AddWithValue("@CodiceSocioMov", CStr(CSocio))
            cmd.Parameters.AddWithValue("@DataMov", CStr(DataMovimento))
            cmd.Parameters.AddWithValue("@CodiceGruppo", CStr(CodGrup))
            cmd.Parameters.AddWithValue("@RicevutaStra", CStr(ricev))
            Connessione.Open()
            cmd.Connection = Connessione
            rst = cmd.ExecuteReader
        End If
        If CSocio = "NONS" Then
            Dim cmd As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.DataMov=? and PrimaNota.CodiceGruppo=? and PrimaNota.RicevutaStra=?")
            cmd.Parameters.AddWithValue("@DataMov", CStr(DataMovimento))
            cmd.Parameters.AddWithValue("@CodiceGruppo", CStr(CodGrup))
            cmd.Parameters.AddWithValue("@RicevutaStra", CStr(ricev))
            Connessione.Open()
            cmd.Connection = Connessione
            rst = cmd.ExecuteReader
        End If

        ' The last matching row supplies the values shown below.
        Do While rst.Read
            NumRegPriNot = rst("NumeroMov")
            CodSocMov = rst("CodiceSocioMov")
            Movim = rst("Movimento")
            ImMov = rst("ImportoMov")
            MotMov = rst("MotivoMov")
            DaMov = rst("DataMov")
            docMov = rst("DocumentoMov")
            TipMov = rst("TipoMov")
            NumAss = rst("NumeroAssegno")
            AnnoGest = rst("AnnoGestione")
            CodGrup = rst("CodiceGruppo")
            DescrizDoc = rst("Documento")
            nricev = rst("RicevutaStra")
        Loop
        Connessione.Close()
        TextBox30.Text = nricev
        TextBox8.Text = DaMov
        TextBox13.Text = ImMov
        ' Label13 receives the amount spelled out by NumeroInLettere.
        Label13.Text = NumeroInLettere(TextBox13.Text)
        ' Printed as a reprint (its own number and deposit), then the booking shown goes on as it was.
        Dim prov = provenienza
        provenienza = "RISTAMPA"
        stampa_ricevuta()
        provenienza = prov

    End Sub

    ''' <summary>
    ''' Edit mode swaps TextBox17 and TextBox25 for ComboBox3 and ComboBox4 seeded with their
    ''' current text, so the codes can be picked from lists.
    ''' </summary>
    Private Sub ModEve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModEve.Click
        Azione = "Modifica"

        CaricaListaNote()
        carica_comboevento()
        ComboBox3.Text = TextBox17.Text
        ComboBox3.Visible = True
        TextBox17.Visible = False
        ComboBox4.Text = TextBox25.Text
        ComboBox4.Visible = True
        TextBox25.Visible = False
        ModEve.Visible = False
        Salvaeve.Visible = True
        CONFERMA.Visible = False
        VediElenco.Visible = False
    End Sub

    Private Sub Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modifica.Click
        ' Editing restamps today's date; when inser is "NO" provenienza is untouched, and
        ' "CANCELLA" is kept so a pending deletion survives.
        TextBox8.Text = Now.Date
        Modifica.Visible = False
        SALVACLI.Visible = True
        If inser = "NO" Then
        Else
            If provenienza <> "CANCELLA" Then
                provenienza = "MODIFICA"
            End If
            Label17.Text = provenienza
            CheckBox1.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' TextBox7 set to "NONS" is the marker the ListBox2 and ListBox3 handlers test to tell
    ''' non-members apart.
    ''' </summary>
    Private Sub NonSoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NonSoc.Click
        pulisci_text()
        TextBox1.Visible = True
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        TextBox4.Enabled = False
        TextBox5.Enabled = False
        TextBox6.Enabled = False
        TextBox7.Enabled = False
        TextBox21.Enabled = True
        ComboBox1.Visible = False
        TextBox7.Text = "NONS"
        CheckBox9.Visible = False
        provenienza = "NUOVO"
        Label17.Text = provenienza
        TextBox30.Text = numprenot + 1
        Label31.Visible = True
        Label32.Visible = True
        TextBox31.Visible = True

    End Sub

    ''' <summary>
    ''' A new event starts from cleared fields, amounts of "0,00" and the IBAN_CE account.
    ''' </summary>
    Private Sub NUOVOEVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUOVOEVE.Click
        ComboBox2.Items.Clear()
        CaricaListaNote()
        carica_comboevento()
        ComboBox2.Visible = False
        TextBox16.Enabled = True
        TextBox16.Text = ""
        TextBox16.Visible = True
        ComboBox3.Visible = True
        TextBox17.Visible = False
        TextBox17.Text = ""
        TextBox20.Text = "0,00"
        TextBox37.Text = "0,00"
        TextBox38.Text = "0,00"
        TextBox26.Text = "0,00"
        TextBox27.Text = ""
        TextBox28.Text = ""
        Salvaeve.Visible = True
        CONFERMA.Visible = False
        Azione = "Nuovo"
        ModEve.Visible = False
        AnnIns.Visible = True
        ComboBox4.Visible = True
        TextBox25.Visible = False
        Label54.Text = ""
        Label54.ForeColor = Color.Black
        AnnullaEvento.Visible = False
        ListBox4.Items.Clear()
        ListBox4.Visible = False
        EVENTOSCELTO.Image = My.Resources.FotoEve
        TextBox49.Text = IBAN_CE
    End Sub

    ''' <summary>
    ''' Only RadioButton4 shows the cheque panel Assegno; the other three choices hide it.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        If RadioButton3.Checked = True Then
            Assegno.Visible = False
        End If
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        If RadioButton4.Checked = True Then
            Assegno.Visible = True
        End If
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        If RadioButton5.Checked = True Then
            Assegno.Visible = False
        End If
    End Sub

    Private Sub RadioButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        If RadioButton6.Checked = True Then
            Assegno.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Saving is delegated to salva_prenotazione, which reads the fields and flags set above.
    ''' </summary>
    Private Sub SALVACLI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SALVACLI.Click
        salva_prenotazione()
    End Sub
End Class
