''' <summary>
''' The data jobs of DataBase*.vb, Database.7.vb, database.12.vb and Module1.10..26.vb, each run through the
''' program's own procedures on the databases a new start creates.
''' </summary>
Public Class DataTests
    ''' <summary>
    ''' Fills the shared member fields that RegistraSoci reads. Unused ones get "-", and the card
    ''' year and renewal date follow the current anno, so a test that changes anno first gets a
    ''' member of that year.
    ''' </summary>
    Private Sub NuovoSocio(codice As String, nominativo As String, nascita As String)
        numcli = codice : nomecli = nominativo : viacli = "Via Roma 1" : capcli = "00100" : cittacli = "ROMA"
        telecli = "-" : provcli = "RM" : CodFisCli = "-" : Emailcli = "-" : Annotess = anno : datnasccli = nascita
        Pensione = "-" : Lavoro = "-" : Note = "-" : datrinnovo = "10/01/" & anno : cittanasc = "ROMA" : ProvNasc = "RM"
        StatoAnag = "-" : CompagnoSoc = "-"
        RegistraSoci()
    End Sub

    <Fact>
    Public Sub NuovoAvvioCreaLeTabelleConIDatiFissi()
        ' Avvia returns the new data folder, and the start must have left indirizzo_dati.txt in
        ' it.
        Assert.True(IO.File.Exists(Path.Combine(TestEnv.Avvia(), "indirizzo_dati.txt")))
        ' The loop has no assert: the test relies on a query failing for any centre table the
        ' start did not create, read through Connessione.
        For Each t In {"DatiCentro", "Titoli", "VoceMov", "GruppoMov", "NotePrest", "CreditoSoci", "PrimaNota", "ContoCorrente",
                       "Scadenzario", "Fornitori", "Rimborsi", "Protocolli", "RicevuteBolli", "ElencoBlocc", "MovimentiAssegni",
                       "RegPagFattDiv", "TessereAffiliazione", "CodiCassa"}
            Righe(Connessione, "SELECT * From " & t)
        Next
        ' The same check for the member tables through ConnessioneS, then for Utenti through
        ' ConnessioneU.
        For Each t In {"Soci", "Tessere", "FregAttivita", "Compleanni", "NonSoci", "CentriSoci", "Comunicazioni", "Attivita"}
            Righe(ConnessioneS, "SELECT * From " & t)
        Next
        Righe(ConnessioneU, "SELECT * From Utenti")
        ' LeggiTab_CodRendicCassa leaves its count in cgr. That count must equal the CodiCassa
        ' rows and be above zero, so the fixed cash codes were really written.
        LeggiTab_CodRendicCassa()
        Assert.Equal(Righe(Connessione, "SELECT * From CodiCassa").Count, cgr)
        Assert.True(cgr > 0)
        Assert.NotEmpty(Righe(Connessione, "SELECT * From NotePrest"))
        Assert.NotEmpty(Righe(Connessione, "SELECT * From GruppoMov"))
        ' LeggiVoceMovimenti leaves the number of VoceMov rows in CodeUni as text, hence the CStr
        ' on the row count.
        LeggiVoceMovimenti()
        Assert.Equal(CStr(Righe(Connessione, "SELECT * From VoceMov").Count), CodeUni)
    End Sub

    <Fact>
    Public Sub SocioSalvatoSiRitrovaPerNomeConAltreMaiuscole()
        TestEnv.Avvia()
        ' The member is saved in mixed case and searched at 468 as "ROSSI MARIO", so the lookup
        ' must match whatever the capitals.
        NuovoSocio("0001", "Rossi Mario", "05/03/1950")
        viacli = "Via Milano 2"
        ModificaSoci()
        ' These fields are cleared so the asserts pass only if trovailnomesocio refills them from
        ' the database. ProvNasc "RM" comes from NuovoSocio and the address from the ModificaSoci
        ' above.
        numcli = "" : viacli = "" : ProvNasc = ""
        nome = "ROSSI MARIO"
        trovailnomesocio()
        Assert.Equal("0001", numcli)
        Assert.Equal("Via Milano 2", viacli)
        Assert.Equal("RM", ProvNasc)
    End Sub

    <Fact>
    Public Sub MovimentoDiCassaScrittoLettoModificatoECancellato()
        TestEnv.Avvia()
        ' One dd/MM/yyyy text serves as the entry date and as the day the Resocont report is asked
        ' for.
        Dim giorno = Format(Now, "dd/MM/yyyy")
        CodSocMov = "0001" : Movim = "QS01" : ImMov = "25,00" : MotMov = "Quota sociale" : DaMov = giorno
        docMov = "Contanti" : TipMov = "A1E" : NumAss = "-" : AnnoGest = anno : CodGrup = "001" : DescrizDoc = "-"
        NRicevStra = "1" : OperatoreMov = "admin"
        ScriviPrimaNota()
        Maschere.Resocont.TextBox5.Text = giorno
        Maschere.Resocont.TextBox2.Text = anno
        LannoA = ""
        MovGiorno()
        Assert.Contains(Maschere.Resocont.ListBox1.Items.Cast(Of String)(), Function(s) s.Contains("Quota sociale"))

        ' MovimR and DaMovR pick the row to change by movement code and date. Only the amount
        ' changes, from 25,00 to 30,00.
        MovimR = Movim : DaMovR = DaMov : ImMov = "30,00"
        ModificaPrimaNota()
        Dim righeMov = Righe(Connessione, "SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione=?", "QS01", anno)
        Assert.Equal("30,00", righeMov(0)("ImportoMov"))

        ' CancellaRecord deletes the rows whose NumeroMov sits in NumeroDaCanc. The row is read
        ' back from the database first to get that number.
        NumeroDaCanc(1) = righeMov(0)("NumeroMov") : kz = 0
        CancellaRecord()
        Assert.Empty(Righe(Connessione, "SELECT * From PrimaNota Where PrimaNota.Movimento=?", "QS01"))
    End Sub

    <Fact>
    Public Sub TesseraDellAnnoRegistrataERitrovata()
        TestEnv.Avvia()
        ' AttivBGrup is the only activity set to "SI", and it is read back at 513 as the column
        ' attballigru.
        CodSoc = "0001" : DataRinn = "10/01/" & anno : annotessera = anno : NumTessAff = "123456" : AttivPisc = "-"
        AttivPale = "-" : AttivBallo = "-" : AttivGinn = "-" : AttivBGrup = "SI" : ComunDive = "-" : NAffDive = "-"
        RegistraTessere()
        ' The affiliation number goes from 123456 to 654321. controllotessera, given member 0001
        ' and the year on Contr_Soci, must show the changed number and set Tesseram to "OK".
        NumTessAff = "654321"
        ModificaTessere()
        Maschere.Contr_Soci.TextBox7.Text = "0001"
        Maschere.Contr_Soci.TextBox34.Text = anno
        Tesseram = ""
        controllotessera()
        Assert.Equal("654321", Maschere.Contr_Soci.TextBox35.Text)
        Assert.Equal("OK", Tesseram)
        Assert.Equal("SI", Righe(ConnessioneS, "SELECT * From Tessere")(0)("attballigru"))
    End Sub

    <Fact>
    Public Sub CreditiDelSocioElencatiEApertiOltreIlPrimo()
        TestEnv.Avvia()
        NuovoSocio("0007", "VERDI ANNA", "01/01/1945")
        ' Two credits share the code NS01-001 and are dated from their amounts (10/02 and 20/02).
        ' ORDER BY DataCreaCredito therefore lists the 10 first.
        For Each importo In {"10", "20"}
            AnnoCred = anno : CodCred = "NS01-001" : ImpCred = importo : datRimbCred = "-" : datCreaCred = importo & "/02/" & anno : SocCred = "0007"
            scrivi_CreditoSoci()
        Next
        Maschere.Paginiz.Label57.Text = ""
        Leggi_CreditoSoci()
        Assert.Equal(2, Maschere.Paginiz.ListBox4.Items.Count)
        ' Cerca_CreditoSoci must find the second credit by member and amount, not stop at the
        ' first row of the member.
        Azione = "" : Socio = "0007" : Credito = "20"
        Cerca_CreditoSoci()
        Assert.Equal("20", Maschere.Gest_Crediti.TextBox8.Text)
        Assert.Equal("VERDI ANNA", Maschere.Gest_Crediti.TextBox1.Text)
        ' Repaid, that credit alone is changed.
        Maschere.Gest_Crediti.CheckBox1.Checked = True
        ' With CheckBox1 checked, Button1 stamps today as the refund date of the open credit only;
        ' the 10 credit keeps "-".
        Evento(Maschere.Gest_Crediti.Button1)
        Assert.Equal({"10|-", "20|" & Format(Now, "dd/MM/yyyy")}, TestEnv.Leggi("DatiCentro.mdb", "SELECT InportoCredito || '|' || DataRimbCredito FROM CreditoSoci ORDER BY DataCreaCredito"))
    End Sub

    <Fact>
    Public Sub LettereDiCompleannoCercatePerNome()
        TestEnv.Avvia()
        NuovoSocio("0003", "BIANCHI LUCIA", "05/03/1950")
        ' The birthday falls on 05/03 of this year and the letter is printed on 01/03. Both
        ' searches below must find this one letter.
        NumSoc = "0003" : dtnasc = CDate("05/03/" & anno) : DataStamp = "01/03/" & anno
        ConnessioneS.Close()
        ScriviCompleanni()
        Maschere.Paginiz.TextBox4.Text = AnnoCompl
        ' A search by the print date first, then by name.
        Maschere.Paginiz.TextBox17.Text = DataStamp
        Maschere.Paginiz.CheckBox5.Checked = True
        Maschere.Paginiz.VediLettCompleanni()
        Assert.Equal(1, Maschere.Riordin.ListBox1.Items.Count)
        ' A lower-case name must still match the upper-case one. The item ends with the birth
        ' date, not the print date.
        Maschere.Paginiz.TextBox17.Text = "bianchi"
        Maschere.Paginiz.CheckBox5.Checked = True
        Maschere.Paginiz.VediLettCompleanni()
        Assert.Equal(1, Maschere.Riordin.ListBox1.Items.Count)
        Assert.EndsWith("05/03/1950", CStr(Maschere.Riordin.ListBox1.Items(0)))
    End Sub

    <Fact>
    Public Sub NonSocioSalvatoModificatoERitrovato()
        TestEnv.Avvia()
        NomeNCli = "Gialli Carla" : ViaNCli = "-" : CapNCli = "00100" : CittaNCli = "ROMA" : TeleNCli = "-" : ProvNCli = "RM"
        CodfisNCli = "-" : DatNascNCli = "-" : NumeroNCli = "0002"
        ' The non-member is saved as number 0002, then its phone is changed. nonsocio_nome gets
        ' the number back from the upper-case nome, and trova_nonsocio gets the name back as it
        ' was typed.
        ScriviNonSocio()
        TeleNCli = "06123456"
        ModificaNonSoci()
        nome = "GIALLI CARLA"
        nonsocio_nome()
        Assert.Equal("0002", NumeroNCli)
        trova_nonsocio()
        Assert.Equal("Gialli Carla", NomeNCli)
        Assert.Equal("06123456", Righe(ConnessioneS, "SELECT * From NonSoci")(0)("TelefonoNSocio"))
    End Sub

    <Fact>
    Public Sub PrenotazioneEventoNelSuoArchivio()
        TestEnv.Avvia()
        ' evento is set before CreaDbEvento, which makes the event's own archive that ConnessioneE
        ' queries below.
        ModuloVariabili.evento = "GITA"
        CreaDbEvento()
        numprenot = "1" : DatVersEve = "01/04/" & anno : CodClieEve = "0001" : CodMoviEve = "EV01" : ImpContEve = "50"
        MezzTraspEve = "BUS" : NumRegPriNot = "-" : NomeNonSoc = "-" : TeleNonSoc = "-" : StatoPrenot = "PRENOTATO"
        NNonSocio = "-" : CameraSing = "NO"
        ScriviEventiStraordinari()
        CodClieEve = "0001" : StatoPrenot = "PAGATO"
        ModificaEventiStraordinari()
        Dim prenotazioni = Righe(ConnessioneE, "SELECT * From MovimentiEV Where MovimentiEV.CodiceSocioEV=?", "0001")
        ' Single shows that ModificaEventiStraordinari rewrote the booking of member 0001 rather
        ' than adding a row. Ricevute is 1 for this first booking.
        Assert.Single(prenotazioni)
        Assert.Equal(1, prenotazioni(0)("Ricevute"))
        Assert.Equal("PAGATO", prenotazioni(0)("StatoPrenotazione"))
    End Sub

    <Fact>
    Public Sub StatisticaContaIRinnoviDellAnno()
        TestEnv.Avvia()
        NuovoSocio("0005", "NERI PAOLO", "01/06/1940")
        CodSoc = "0005" : DataRinn = "10/01/" & anno : annotessera = anno : NumTessAff = "111" : AttivPisc = "-"
        AttivPale = "-" : AttivBallo = "-" : AttivGinn = "-" : AttivBGrup = "-" : ComunDive = "-" : NAffDive = "-"
        RegistraTessere()
        ' soci is reset before controlladate counts. Member 0005's single renewal gives 1 in both
        ' TextBox19 and TextBox18.
        soci = 0
        controlladate()
        Assert.Equal("1", Maschere.Statistic.TextBox19.Text)
        Assert.Equal("1", Maschere.Statistic.TextBox18.Text)
        ' A death with no year, after a card of this year, goes in no year's column but in the total.
        anno = annotessera
        NuovoSocio("0006", "BRUNI ELSA", "01/06/1940")
        ' Marking BRUNI as DECEDUTA directly in the table gives a death with no year. It counts 0
        ' in TextBox55 and 1 in the total, TextBox56.
        TestEnv.Scrivi("DatiSoci.mdb", "UPDATE Soci SET SituazioneAnag = 'DECEDUTA' WHERE CodiceSocio = '0006'")
        CodSoc = "0006" : NumTessAff = "112"
        RegistraTessere()
        controlladate()
        Assert.Equal({"0", "1"}, {Maschere.Statistic.TextBox55.Text, Maschere.Statistic.TextBox56.Text})
    End Sub

    <Fact>
    Public Sub BloccoTessereAffiliazioneConPremio()
        TestEnv.Avvia()
        ' Block 7 holds cards 1 to 50 at 5 each, so its total is 250.
        DataRitiro = "10/01/" & anno : NumeroBlocco = "7" : NumeroInizio = "1" : NumeroFine = "50" : NumeroTessere = "50"
        AnnoTesseramento = anno : CostTessAff = "5" : CostoTotaleTessera = "250" : DatMagCost = "-" : ImpMag = "0" : ImpDetr = "0"
        ImpPremio = "10"
        ScriviTessereAffiliazione()
        ' The prize goes from 10 to 15. Single shows the block row was rewritten, not duplicated.
        ImpPremio = "15"
        ModificaTessereAffiliazione()
        Dim blocchi = Righe(Connessione, "SELECT * From TessereAffiliazione Where TessereAffiliazione.Anno_Tessera=?", anno)
        Assert.Single(blocchi)
        Assert.Equal("15", blocchi(0)("ImportoPremio"))
    End Sub

    <Fact>
    Public Sub ResocontoDiUnSoloGruppoNeMostraIlNome()
        TestEnv.Avvia()
        CodSocMov = "0001" : Movim = "QS01" : ImMov = "25,00" : MotMov = "Quota" : DaMov = Format(Now, "dd/MM/yyyy") : docMov = "Contanti"
        TipMov = "A1E" : NumAss = "-" : AnnoGest = anno : CodGrup = "001" : DescrizDoc = "-" : NRicevStra = "1" : OperatoreMov = "admin"
        ScriviPrimaNota()
        Dim r = Maschere.Resocont
        r.TextBox2.Text = anno : LannoA = ""
        Evento(r.Command11)
        ' Picking the first group makes the list open with "SINGOLO EVENTO" followed by that
        ' group's text.
        r.ComboBox4.SelectedIndex = 0
        Assert.Contains(r.ListBox1.Items.Cast(Of String)(), Function(s) s.StartsWith("      SINGOLO EVENTO  " & r.ComboBox4.Text))
    End Sub

    <Fact>
    Public Sub ResocontoDelMeseConLaBanca()
        TestEnv.Avvia()
        ' A bank deposit of 100 on 15/03 of this year. With month "03" in TextBox6, MovimentiMese
        ' must show it in TextBox11 with two decimals.
        DaMovCont = "15/03/" & anno : MovimCont = "Versamento" : ImMovCont = "100" : NumAssCont = "-" : AnnoGestCont = anno
        ScriviContoCorrente()
        Maschere.Resocont.TextBox2.Text = anno
        Maschere.Resocont.TextBox6.Text = "03"
        LannoA = ""
        MovimentiMese()
        Assert.Equal("100,00", Maschere.Resocont.TextBox11.Text)
    End Sub

End Class
