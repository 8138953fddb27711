''' <summary>
''' The activities jobs (Frequenze: monthly fees, activity and instructor, back contributions, yearly
''' list) and the events jobs (Contr_Soci: events, bookings, revokes, cancelled events) run from
''' Paginiz through the program's own handlers on a new data folder.
''' </summary>
Public Class ActivitiesTests

    Private Shared ReadOnly Property Stagione As String
        Get
            Return If(Now.Month > 8, Now.Year & "-" & Now.Year + 1, Now.Year - 1 & "-" & Now.Year)
        End Get
    End Property

    ' A new folder, an operator allowed to manage activities and events, member 0001 ROSSI MARIO with
    ' this year's card (pool with the centre's contribution).
    Private Shared Sub Avvia()
        TestEnv.Avvia()
        AttivoFlag6 = "SI"
        InserisciSocio(1, "ROSSI MARIO", piscina:="SI / SI")
    End Sub

    ' "GESTIONE ATTIVITA'", then the pool of this season set up as a new user does: "Modifica Attività",
    ' PISCINA (carried into the season), instructor, 30,00 a month with 5,00 from the centre, Salva.
    Private Shared Function Piscina() As Frequenze
        Evento(Maschere.Paginiz.GestAttivita, "Click")
        Dim f = Maschere.Frequenze
        Evento(f.Button5, "Click")
        Evento(f.RadioButton1, "Click")
        Dim i = Maschere.Istruttor
        i.TextBox4.Text = "BIANCHI LUCA"
        For Each t In {i.TextBox3, i.TextBox12, i.TextBox14, i.TextBox16, i.TextBox18, i.TextBox20, i.TextBox22, i.TextBox24}
            t.Text = "30,00"
        Next
        For Each t In {i.TextBox10, i.TextBox11, i.TextBox13, i.TextBox15, i.TextBox17, i.TextBox19, i.TextBox21, i.TextBox23}
            t.Text = "5,00"
        Next
        Evento(i.Button1, "Click")
        f.ComboBox1.SelectedItem = "ROSSI MARIO"
        Return f
    End Function

    ' The October fee of the pool: month, activity, Salva.
    Private Shared Sub QuotaOttobre(f As Frequenze)
        f.ComboBox2.Text = "OTTOBRE"
        Evento(f.RadioButton1, "Click")
        Evento(f.SalvaCli, "Click")
    End Sub

    <Fact>
    Public Sub FrequenzeSoloConPermesso()
        TestEnv.Avvia()
        AttivoFlag6 = ""
        Evento(Maschere.Paginiz.GestAttivita, "Click")
        Evento(Maschere.Paginiz.EventiSTRA, "Click")
        Assert.False(Maschere.Frequenze.Visible)
        Assert.False(Maschere.Contr_Soci.Visible)
    End Sub

    <Fact>
    Public Sub AttivitaPortataNellaStagioneSenzaImporti()
        Avvia()
        Evento(Maschere.Paginiz.GestAttivita, "Click")
        Dim f = Maschere.Frequenze
        Assert.Equal(Stagione, f.TextBox8.Text)
        f.ComboBox1.SelectedItem = "ROSSI MARIO"
        f.ComboBox2.Text = "OTTOBRE"
        Evento(f.RadioButton1, "Click")
        Assert.Equal({Stagione & "|PISCINA|0,00"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT AnnoAttiv || '|' || DescrizAttiv || '|' || CostoAttiv1 FROM Attivita WHERE CodiceAttiv = '1' AND AnnoAttiv <> ''"))
        Assert.Contains("PER L'ATTIVITA' SCELTA NON E' STATO INSERITO NESSUN IMPORTO  ", TestEnv.Messaggi)
    End Sub

    <Fact>
    Public Sub IstruttoreECostiDellAttivitaSalvati()
        Avvia()
        Piscina()
        Assert.Equal({Stagione & "|BIANCHI LUCA|30,00|5,00"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT AnnoAttiv || '|' || NomeIstrutt || '|' || CostoAttiv8 || '|' || ContrCentro8 FROM Attivita WHERE CodiceAttiv = '1' AND AnnoAttiv <> ''"))
    End Sub

    <Fact>
    Public Sub QuotaDelMeseRegistrata()
        Avvia()
        Dim f = Piscina()
        f.ComboBox2.Text = "OTTOBRE"
        Evento(f.RadioButton1, "Click")
        ' The card has the centre's contribution: 30,00 less 5,00.
        Assert.Equal({"25,00", "5,00"}, {f.TextBox11.Text, f.TextBox21.Text})
        Evento(f.SalvaCli, "Click")
        Assert.Equal({"0001|1|OTTOBRE|" & Stagione & "|25,00"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT TesseraSocio || '|' || AttivitaSocio || '|' || MeseAttivita || '|' || AnnoAttivita || '|' || ImportoCentro FROM FregAttivita"))
        Assert.Equal({"0001|CS23|25,00"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT CodiceSocioMov || '|' || Movimento || '|' || ImportoMov FROM PrimaNota"))
        Assert.Equal({"1-0001-PISCINA-1-OTTOBRE-25,00"}, f.ListBox1.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub QuotaGiaRegistrataOMeseMancanteFermati()
        Avvia()
        Dim f = Piscina()
        QuotaOttobre(f)
        Evento(f.RadioButton1, "Click")
        Assert.Contains("ATTIVITA' GIA' REGISTRATA ", TestEnv.Messaggi)
        Assert.True(f.CheckBox12.Visible)
        f.ComboBox2.Text = ""
        Evento(f.RadioButton1, "Click")
        Assert.Contains("MESE NON DICHIARATO ", TestEnv.Messaggi)
        Assert.Single(TestEnv.Leggi("DatiSoci.mdb", "SELECT * FROM FregAttivita"))
    End Sub

    <Fact>
    Public Sub QuotaRimborsataEModificata()
        Avvia()
        Dim f = Piscina()
        QuotaOttobre(f)
        Evento(f.RadioButton1, "Click")
        Evento(f.CheckBox12, "Click")
        Evento(f.SalvaCli, "Click")
        Assert.Equal({"0"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT ImportoCentro FROM FregAttivita"))
        f.CheckBox12.Checked = False
        f.ListBox1.SelectedIndex = 0
        Evento(f.Modifica, "Click")
        f.TextBox11.Text = "20,00"
        Evento(f.SalvaCli, "Click")
        Assert.Equal({"OTTOBRE|20,00"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT MeseAttivita || '|' || ImportoCentro FROM FregAttivita"))
    End Sub

    <Fact>
    Public Sub ContributoArretratoInserito()
        Avvia()
        InserisciSocio(2, "VERDI LUCA", tessera:=False)
        Evento(Maschere.Paginiz.GestAttivita, "Click")
        Dim f = Maschere.Frequenze
        Evento(f.Button6, "Click")
        Assert.Contains("Codice Socio Non Inserito ", TestEnv.Messaggi)
        f.ComboBox1.SelectedItem = "ROSSI MARIO"
        Evento(f.Button6, "Click")
        Evento(f.RadioButton2, "Click")
        Dim c = Maschere.Inse_Contr
        Assert.False(f.Enabled)
        c.TextBox4.Text = "100,50"
        Evento(c.TextBox4, "Validated")
        Evento(c.Button1, "Click")
        Assert.True(f.Enabled)
        ' Changed again: this season's row alone, the earlier season keeps its own.
        TestEnv.Scrivi("DatiSoci.mdb", "INSERT INTO ContrAttiv (CodicAtt, CodicSoc, AnnoAtt, ImportContr, CostoMagg) VALUES ('2', '0001', '2020-2021', '40,00', '0,00')")
        Evento(f.Button6, "Click")
        Evento(f.RadioButton2, "Click")
        c = Maschere.Inse_Contr
        Assert.Equal("MODIFICA", c.Label8.Text)
        c.TextBox4.Text = "10,00"
        Evento(c.TextBox4, "Validated")
        Evento(c.Button1, "Click")
        Assert.Equal({"2|0001|" & Stagione & "|110,50", "2|0001|2020-2021|40,00"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT CodicAtt || '|' || CodicSoc || '|' || AnnoAtt || '|' || ImportContr FROM ContrAttiv"))
        ' A member with no contribution gets a new form, without ROSSI's activity.
        f.ComboBox1.SelectedItem = "VERDI LUCA"
        Evento(f.Button6, "Click")
        Assert.Equal({"NUOVO", ""}, {Maschere.Inse_Contr.Label8.Text, Maschere.Inse_Contr.TextBox5.Text})
    End Sub

    <Fact>
    Public Sub ElencoAnnualeDellAttivita()
        Avvia()
        Dim f = Piscina()
        QuotaOttobre(f)
        Evento(f.Button3, "Click")
        Dim l = Maschere.ListaFreg
        Assert.Equal({"1", "PISCINA", "BIANCHI LUCA"}, {l.Label2.Text, l.Label51.Text, l.TextBox5.Text})
        Assert.Equal("ROSSI MARIO|5,00|-|25,00||||||||", l.ListBox1.Items(0))
        ' Paid by the members, charged to the centre, due to the instructor.
        Assert.Equal({"25,00", "5,00", "30,00"}, {l.Label20.Text, l.Label29.Text, l.Label39.Text})
    End Sub

    <Fact>
    Public Sub AttivitaDellaTesseraSalvate()
        Avvia()
        InserisciSocio(2, "VERDI LUCA", tessera:=False)
        Evento(Maschere.Paginiz.GestAttivita, "Click")
        Dim f = Maschere.Frequenze
        f.ComboBox1.SelectedItem = "ROSSI MARIO"
        Evento(f.Button2, "Click")
        Assert.True(f.CheckBox5.Checked)
        f.CheckBox2.Checked = True
        Evento(f.SalvaAtt, "Click")
        Assert.Equal({"SI / SI|SI|NO"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT AttPiscina || '|' || AttPalestra || '|' || AttBallo FROM Tessere"))
        ' A member with no card shows no activity and no card number of ROSSI's.
        f.ComboBox1.SelectedItem = "VERDI LUCA"
        Evento(f.Button2, "Click")
        Assert.False(f.CheckBox4.Checked Or f.CheckBox5.Checked Or f.CheckBox2.Checked)
        Assert.Equal("", f.TextBox14.Text)
    End Sub

    <Fact>
    Public Sub EventoCreatoEConfermato()
        Avvia()
        Dim c = Gita()
        Assert.Equal({"GITA|0004|50,00|" & Now.Year}, TestEnv.Leggi("DatiCentro.mdb", "SELECT CodiceMov || '|' || NotaMov || '|' || Costo || '|' || AnnoEserc FROM Titoli"))
        Assert.True(IO.File.Exists(Path.Combine(CartelArchiv.Replace("\", "/"), "GITA.mdb")))
        Assert.Equal({"Inser. prenotaz. GITA", "0001"}, {c.Label1.Text, c.TextBox30.Text})
    End Sub

    <Fact>
    Public Sub PrenotazioneSalvataSoloConTipoDiPagamento()
        Avvia()
        Dim c = Gita()
        ScriviNome(c, "ROSSI")
        Evento(c.SALVACLI, "Click")
        Assert.Contains("Attenzione non è stato scelto nessun tipo di pagamento ", TestEnv.Messaggi)
        Evento(c.RadioButton3, "Click")
        Evento(c.SALVACLI, "Click")
        Assert.Equal({"0001|0001|0004|50,00"}, TestEnv.Leggi("GITA.mdb", "SELECT Prenotazione || '|' || CodiceSocioEV || '|' || CodiveMovimentoEV || '|' || ImportoVersatoEV FROM MovimentiEV"))
        Assert.Equal({"0001|0004|50,00|A2E"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT CodiceSocioMov || '|' || Movimento || '|' || ImportoMov || '|' || TipoMov FROM PrimaNota"))
    End Sub

    ' A member found by typing the name and paid by transfer has the bank row too.
    <Fact>
    Public Sub PrenotazioneConBonificoNelContoCorrente()
        Avvia()
        Dim c = Gita()
        ScriviNome(c, "ROSSI")
        Evento(c.RadioButton5)
        Evento(c.SALVACLI)
        Assert.Equal({"0004|50,00"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT MovimentoConto || '|' || ImpoertMovContoC FROM ContoCorrente"))
    End Sub

    ' No amount when the card is chosen nor when saved, confirmed at zero: the booking is saved at zero.
    <Fact>
    Public Sub PrenotazioneAZeroConLaCarta()
        Avvia()
        Dim c = Gita()
        ScriviNome(c, "ROSSI")
        c.TextBox13.Text = ""
        Evento(c.RadioButton6)
        c.TextBox13.Text = ""
        Evento(c.SALVACLI)
        Assert.Contains(TestEnv.Messaggi, Function(m) m.StartsWith("NESSUN IMPORTO INSERITO"))
        Assert.Equal({"0001|0,00"}, TestEnv.Leggi("GITA.mdb", "SELECT CodiceSocioEV || '|' || ImportoVersatoEV FROM MovimentiEV"))
    End Sub

    <Fact>
    Public Sub PrenotazioneRevocataConPenale()
        Avvia()
        Dim c = Gita(quota:="60,50")
        Prenota(c, "ROSSI")
        RevocaConPenale(c)
        ' 10 % of 60,50, in whole euros, is kept and 54,50 goes back, on the form and the receipt; the
        ' revoke is recorded as the member's credit.
        Assert.Equal({"60,50", "54,50"}, {Maschere.Penale.TextBox1.Text, Maschere.Penale.TextBox4.Text})
        Assert.Matches("SOMMA RESTITUITA\s+54,50\n", UltimaStampa())
        Assert.Equal({"RP01|6,00|" & Now.Date.ToString("dd/MM/yyyy")}, TestEnv.Leggi("GITA.mdb", "SELECT CodiveMovimentoEV || '|' || ImportoVersatoEV || '|' || StatoPrenotazione FROM MovimentiEV"))
        Assert.Equal({"RP01|54,50|A5U"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT Movimento || '|' || ImportoMov || '|' || TipoMov FROM PrimaNota WHERE TipoMov = 'A5U'"))
        Assert.Equal({"0001|RP01/001"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT SocioCredito || '|' || CodiceCredito FROM CreditoSoci"))
    End Sub

    ' A resident's paid booking refunded in part: with the refund's code picked Salva is shown and
    ' the refund saved.
    <Fact>
    Public Sub QuotaParteRimborsataAllaPrenotazionePagata()
        Avvia()
        cap_Ce = "17100"
        Dim c = Gita()
        Prenota(c, "ROSSI")
        Evento(c.Button1)
        ScriviNome(c, "ROSSI")
        Evento(c.CheckBox9)
        c.ListBox6.SelectedIndex = 0
        Assert.True(c.SALVACLI.Visible)
        c.TextBox13.Text = "0,50"
        Evento(c.SALVACLI)
        ' 0,50 is not a zero amount: no question, and the refund's cash-book and credit rows.
        Assert.DoesNotContain(Messaggi, Function(m) m.Contains("NESSUN IMPORTO"))
        Assert.Equal({"RP03|0,50"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT Movimento || '|' || ImportoMov FROM PrimaNota WHERE TipoMov = 'A5U'"))
        Assert.Equal({"0,50"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT InportoCredito FROM CreditoSoci"))
        ' The receipt gives the booking's new amount.
        Assert.Contains("si aggiorna ad € 49,50 l'importo", UltimaStampa())
    End Sub

    <Fact>
    Public Sub PrenotazioneDiUnNonSocio()
        Avvia()
        Dim c = Gita()
        Evento(c.NonSoc, "Click")
        c.TextBox2.Text = "VIA PO 2" : c.TextBox5.Text = "02/02/1960" : c.TextBox6.Text = "VRDNNA60B42I480X" : c.TextBox21.Text = "333"
        Prenota(c, "VERDI ANNA")
        Assert.Equal({"VERDI ANNA|0001"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT NomeNSocio || '|' || NumeroNSocio FROM NonSoci"))
        Assert.Equal({"NONS|VERDI ANNA|50,00"}, TestEnv.Leggi("GITA.mdb", "SELECT CodiceSocioEV || '|' || NomeNonSocio || '|' || ImportoVersatoEV FROM MovimentiEV"))
    End Sub

    <Fact>
    Public Sub EventoAnnullatoERimborsato()
        Avvia()
        Dim c = Gita()
        Prenota(c, "ROSSI")
        Evento(c.AnnStra, "Click")
        Evento(c.CONFERMA, "Click")
        Assert.Equal({"ANNULLATO"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT Automezzo FROM Titoli"))
        c.ListBox4.SelectedIndex = 0
        Assert.Equal({"0001|RP01|0,00"}, TestEnv.Leggi("GITA.mdb", "SELECT Prenotazione || '|' || CodiveMovimentoEV || '|' || ImportoVersatoEV FROM MovimentiEV"))
        Assert.Equal({"RP01|50,00"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT Movimento || '|' || ImportoMov FROM PrimaNota WHERE TipoMov = 'A5U'"))
        ' The refund receipt's CONTEGGI, formatted.
        Assert.Matches("Somma Pagata\s+50,00\n\s+Penale Addebitata\s+0,00\n", UltimaStampa())
    End Sub

    ' Opened again from the main window, the cancelled event lists its one booking once.
    <Fact>
    Public Sub EventoAnnullatoRiapertoConUnaPrenotazione()
        Avvia()
        Dim c = Gita()
        Prenota(c, "ROSSI")
        Evento(c.AnnStra)
        Evento(c.CONFERMA)
        Evento(c.USCITA)
        Evento(Maschere.Paginiz.EventiSTRA)
        c.ComboBox2.SelectedItem = "GITA"
        Assert.Equal(1, c.ListBox4.Items.Count)
    End Sub

    ' The member picked first (the last booking was the non-member's), then the non-member: each
    ' booking of the cancelled event is refunded on its own row, the non-member's by her NumNonSocio.
    <Fact>
    Public Sub EventoAnnullatoRimborsatoAncheAlNonSocio()
        Avvia()
        Dim c = Gita()
        Prenota(c, "ROSSI")
        Evento(c.Button1)
        Evento(c.NonSoc)
        c.TextBox2.Text = "VIA PO 2" : c.TextBox5.Text = "02/02/1960" : c.TextBox6.Text = "FRRPLA60B42I480D" : c.TextBox21.Text = "333"
        Prenota(c, "FERRARI PAOLA")
        Evento(c.AnnStra)
        Assert.True(c.CONFERMA.Visible)
        Evento(c.CONFERMA)
        c.ListBox4.SelectedIndex = 0
        c.ListBox4.SelectedIndex = 0
        Assert.False(c.SALVACLI.Visible)
        Assert.Equal({"0001|RP01|0,00", "NONS|RP01|0,00"}, TestEnv.Leggi("GITA.mdb", "SELECT CodiceSocioEV || '|' || CodiveMovimentoEV || '|' || ImportoVersatoEV FROM MovimentiEV"))
        Assert.Equal({"0001|RP01/001", "NONS/0001|RP01/001"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT SocioCredito || '|' || CodiceCredito FROM CreditoSoci"))
        ' Her refund receipt, made out to her with no member's card.
        Assert.Matches("FERRARI PAOLA  -  tessera n° : NONS/\s", UltimaStampa())
    End Sub

    <Fact>
    Public Sub RicevuteDaRistampareEIscrittiElencati()
        Avvia()
        Dim c = Gita()
        Prenota(c, "ROSSI")
        Evento(c.Stampa, "Click")
        Assert.Equal({Now.Date.ToString("dd/MM/yyyy") & "*Contributo x corso di nuoto*0001*0001/S"}, c.ListBox3.Items.Cast(Of String))
        Evento(c.VediElenco, "Click")
        Dim l = Maschere.ListaIscrStra
        Assert.Equal("1", l.Label3.Text)
        Assert.StartsWith("ROSSI MARIO - 0001 - 0001 - ", l.ListBox1.Items(0))
    End Sub

    ' A member without this year's card booked anyway (Yes): the amount offered keeps its cents.
    <Fact>
    Public Sub PrenotazioneSenzaTesseraConICentesimi()
        Avvia()
        InserisciSocio(2, "BIANCHI ANNA", tessera:=False)
        Dim c = Gita(quota:="60,50")
        ScriviNome(c, "BIANCHI")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.StartsWith("TESSERA Non rinnovata"))
        Assert.Equal({"60,50", "sessanta/50"}, {c.TextBox13.Text, c.Label13.Text})
    End Sub

    ' With a deposit due, the double click on the amount gives her the balance.
    <Fact>
    Public Sub SaldoSenzaTesseraDalDoppioClick()
        Avvia()
        InserisciSocio(2, "BIANCHI ANNA", tessera:=False)
        Dim c = Gita("20,00", "60,50")
        ScriviNome(c, "BIANCHI")
        Assert.Equal("20,00", c.TextBox13.Text)
        Evento(c.TextBox13, "DoubleClick")
        Assert.Equal({"60,50", "SALDO"}, {c.TextBox13.Text, c.Label36.Text})
    End Sub

    ' A second deposit of 10,25 after one of 20,50 brings the booking to 30,75 (the cents kept).
    <Fact>
    Public Sub SecondoAccontoConICentesimi()
        Avvia()
        Dim c = Gita("20,50")
        Prenota(c, "ROSSI")
        ' ROSSI holds another booking of the event.
        TestEnv.Scrivi("GITA.mdb", "INSERT INTO MovimentiEV SELECT NULL, '0007', DataVersamentoEV, CodiceSocioEV, CodiveMovimentoEV, '7,00', MezzoTrasportoEV, NumRegistroPrimanota, NomeNonSocio, " &
                       "TelefonoNonSocio, StatoPrenotazione, NumNonSocio, AccontoVersatoEV, CameraSingola FROM MovimentiEV")
        Evento(c.Button1)
        TestEnv.Risposte.Enqueue(DialogResult.OK) : TestEnv.Risposte.Enqueue(DialogResult.No)
        ScriviNome(c, "ROSSI")
        c.TextBox13.Text = "10,25"
        Evento(c.RadioButton3)
        Evento(c.SALVACLI)
        Assert.Equal({"0001|30,75", "0007|7,00"}, Leggi("GITA.mdb", "SELECT Prenotazione || '|' || ImportoVersatoEV FROM MovimentiEV ORDER BY Ricevute"))
    End Sub

    ' ROSSI's deposit of 20,50 reprinted after BIANCHI's (receipt 0002), the balance not asked for:
    ' his own number, his deposit and what is left of 50,00, in both copies.
    <Fact>
    Public Sub RicevutaRistampataConLaDataDelVersamento()
        Avvia()
        InserisciSocio(2, "BIANCHI ANNA")
        Dim c = Gita("20,50")
        Prenota(c, "ROSSI")
        Evento(c.Button1)
        Prenota(c, "BIANCHI")
        TestEnv.Scrivi("GITA.mdb", "UPDATE MovimentiEV SET DataVersamentoEV = '02/03/" & Now.Year & "'")
        Evento(c.Button1, "Click")
        TestEnv.Risposte.Enqueue(DialogResult.OK) : TestEnv.Risposte.Enqueue(DialogResult.No)
        ScriviNome(c, "ROSSI")
        Evento(c.Stampa, "Click")
        c.ListBox3.SelectedIndex = 0
        Evento(c.ListBox3, "Click")
        Dim pagina = UltimaStampa()
        Assert.Contains(" Li 02/03/" & Now.Year, pagina)
        Assert.Equal(2, Split(pagina, " Ricevuta N° 0001" & vbLf).Length - 1)
        Assert.Equal(2, Split(pagina, "aggiorna il suo acconto ad euro 20,50").Length - 1)
        Assert.Equal(2, Split(pagina, "AMMONTA AD Euro :29,50").Length - 1)
    End Sub

    <Fact>
    Public Sub RistampaSpentaSenzaLicenza()
        Avvia()
        StatoLice = "NOATTIVA"
        Dim c = Gita()
        Evento(c.Button2, "Click")
        Assert.False(c.Stampa.Enabled)
    End Sub

End Class
