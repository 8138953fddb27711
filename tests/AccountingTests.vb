''' <summary>Cash book (PrimNot), reports (Resocont and its side forms) and the bar (SITUBAR).</summary>
Public Class AccountingTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so this runs before every test:
    ''' TestEnv.Avvia first, then the three flags are set to "SI". A test that needs one of them
    ''' off, as SenzaAutorizzazioneLaPrimaNotaNonSiApre does, changes it in its own body after this.
    ''' </summary>
    Public Sub New()
        TestEnv.Avvia()
        AttivoFlag2 = "SI" : AttivoFlag3 = "SI" : AttivoFlag4 = "SI"
    End Sub

    ''' <summary>Runs an event handler of a form as its control would, e.g. Clic(Maschere.PrimNot, "Salvacli_Click").</summary>
    Private Shared Sub Clic(f As Form, gestore As String, Optional controllo As Object = Nothing)
        ' The handler is looked up by name among public and non-public instance methods. It is
        ' called with the given control as sender, or with the form itself when none is passed. A
        ' name that matches no method leaves GetMethod with Nothing, so the call fails with a
        ' NullReferenceException. An exception raised inside the handler comes back wrapped in a
        ' TargetInvocationException.
        f.GetType().GetMethod(gestore, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(f, {If(controllo, f), EventArgs.Empty})
    End Sub

    Private Shared Function Db(sql As String) As List(Of String)
        ' The queries passed here join their columns with SQLite's || operator into one text per
        ' row, so a row is compared as a single string such as "I001 100,00 E Contanti".
        Return TestEnv.Leggi("DatiCentro.mdb", sql)
    End Function

    ''' <summary>Opens the cash book from Paginiz and saves one movement: note, group, amount, payment button.</summary>
    Private Sub Registra(nota As String, gruppo As String, importo As String, pagamento As RadioButton, Optional data As String = Nothing, Optional costoBonifico As String = "")
        Dim p = Maschere.PrimNot
        ' The form is opened from Paginiz only while it is hidden, so consecutive calls reuse the
        ' same open form and whatever its other fields still hold.
        If Not p.Visible Then Clic(Maschere.Paginiz, "PrimaNota_Click")
        ' FindString picks the first item that starts with the text, ignoring case; when none does
        ' it gives -1, which leaves the combo with no selection.
        p.ComboBox1.SelectedIndex = p.ComboBox1.FindString(nota)
        p.ComboBox2.SelectedIndex = p.ComboBox2.FindString(gruppo)
        If data IsNot Nothing Then p.TextBox8.Text = data
        ' Setting Text from code raises no Validated event, so the handler is run by hand as if
        ' the user had left the field.
        p.TextBox13.Text = importo : Clic(p, "TextBox13_Validated")
        pagamento.Checked = True
        ' Setting Checked raises CheckedChanged but not Click, so the button's Click handler is
        ' called with the button as sender.
        Clic(p, pagamento.Name & "_Click", pagamento)
        ' The transfer cost box is written on every call and emptied when no cost is given, so a
        ' cost from an earlier movement does not carry over.
        p.TextBox32.Text = costoBonifico
        Clic(p, "Salvacli_Click")
    End Sub

    ''' <summary>One cash income of the amount for each note whose code is like codici, in the year, written straight into the cash book.</summary>
    Private Shared Sub Incassi(codici As String, importo As String, anno As Integer)
        ' INSERT ... SELECT writes one row per note whose code matches the LIKE pattern: "X021"
        ' gives one row, and "Z%" gives one for each Z code. The date is 10 January of the year
        ' and AnnoGestione is that year. The amount goes in as the text given, e.g. "1,00".
        TestEnv.Scrivi("DatiCentro.mdb", "INSERT INTO PrimaNota (CodiceSocioMov, Movimento, ImportoMov, MotivoMov, DataMov, DocumentoMov, TipoMov, NumeroAssegno, AnnoGestione, CodiceGruppo, Documento, RicevutaStra, Operatore) " &
                       "SELECT '0000', CodicePrest, '" & importo & "', Notaprest, '10/01/" & anno & "', 'Contanti', 'E', '-', '" & anno & "', '001', '-', '-', 'ADMIN' FROM NotePrest WHERE CodicePrest LIKE '" & codici & "'")
    End Sub

    <Fact>
    Public Sub EntrataInContantiEUscitaConBonificoEDIlSuoCosto()
        Registra("Incasso BAR", "Gestione Centro", "100", Maschere.PrimNot.RadioButton3)
        Registra("Francobolli", "Gestione Centro", "20", Maschere.PrimNot.RadioButton5, costoBonifico:="0,50")
        ' The 20,00 transfer with a 0,50 cost gives two cash-book rows, the note's own and a 0043
        ' row for the cost, and both reach ContoCorrente as negative amounts; the cash income
        ' reaches the cash book alone.
        Assert.Equal({"I001 100,00 E Contanti", "VB01 20,00 U Bonifico", "0043 0,50 U Bonifico"},
                     Db("SELECT Movimento||' '||ImportoMov||' '||TipoMov||' '||DocumentoMov From PrimaNota ORDER BY NumeroMov"))
        Assert.Equal({"VB01 -20,00", "0043 -0,50"}, Db("SELECT MovimentoConto||' '||ImpoertMovContoC From ContoCorrente"))
        Assert.DoesNotContain(TestEnv.Messaggi, Function(m) m.Contains("COSTO DEL BONIFICO E' A ZERO"))
        ' After the save the form's title label is back to the entry mode.
        Assert.Equal("PRIMANOTA", Maschere.PrimNot.Label6.Text)
    End Sub

    <Fact>
    Public Sub SenzaGruppoNonRegistra()
        Clic(Maschere.Paginiz, "PrimaNota_Click")
        Maschere.PrimNot.ComboBox1.SelectedIndex = Maschere.PrimNot.ComboBox1.FindString("Incasso BAR")
        ' No group is chosen and the amount is not validated, so the save has to stop on the
        ' missing account code and write no row.
        Maschere.PrimNot.TextBox13.Text = "100"
        Clic(Maschere.PrimNot, "Salvacli_Click")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("CODICE CONTO IMPUTAZIONE ASSENTE"))
        Assert.Empty(Db("SELECT * From PrimaNota"))
    End Sub

    <Fact>
    Public Sub SenzaAutorizzazioneLaPrimaNotaNonSiApre()
        ' Set after the constructor's "SI", so this test runs with the cash book not allowed and
        ' the form stays hidden.
        AttivoFlag2 = "NO"
        Clic(Maschere.Paginiz, "PrimaNota_Click")
        Assert.False(Maschere.PrimNot.Visible)
    End Sub

    <Fact>
    Public Sub TrovaEModificaUnMovimento()
        Registra("Incasso BAR", "Gestione Centro", "100", Maschere.PrimNot.RadioButton3)
        Dim p = Maschere.PrimNot
        ' Button1 lists the saved movements; selecting the one found loads it and puts the form in
        ' edit mode.
        Clic(p, "Button1_Click")
        Assert.Equal(1, p.ListBox2.Items.Count)
        p.ListBox2.SelectedIndex = 0
        Assert.Equal("MODIFICA", p.Label6.Text)
        ' Validated runs twice on the same text. The table still holds one row, now 1.500,00, so
        ' the save updated the movement rather than adding one.
        p.TextBox13.Text = "1500" : Clic(p, "TextBox13_Validated") : Clic(p, "TextBox13_Validated")
        Clic(p, "Salvacli_Click")
        Assert.Equal({"I001 1.500,00"}, Db("SELECT Movimento||' '||ImportoMov From PrimaNota"))
    End Sub

    ' A cash deposit into the bank writes two cash-book rows; changed and saved again, it keeps two.
    <Fact>
    Public Sub VersamentoInBancaModificatoSenzaRigheInPiu()
        Registra("Deposito in banca", "Gestione Centro", "100", Maschere.PrimNot.RadioButton7)
        Assert.Equal(2, Db("SELECT * From PrimaNota").Count)
        Assert.Equal({"D001 100,00"}, Db("SELECT MovimentoConto||' '||ImpoertMovContoC From ContoCorrente"))
        Dim p = Maschere.PrimNot
        p.CheckBox4.Checked = True
        Clic(p, "Button1_Click")
        p.ListBox2.SelectedIndex = 0
        p.ListBox4.SelectedIndex = 0
        p.TextBox13.Text = "150" : Clic(p, "TextBox13_Validated")
        p.RadioButton7.Checked = True : Clic(p, "RadioButton7_Click", p.RadioButton7)
        Clic(p, "Salvacli_Click")
        ' Both rows of the deposit now read 150,00 and there are still two of them, so the edit
        ' rewrote the pair in place.
        Assert.Equal({"D001 150,00", "D001 150,00"}, Db("SELECT Movimento||' '||ImportoMov From PrimaNota"))
    End Sub

    ' A bar expense refund (RS03) with its receipt: the amount, typed once and left twice, is taken once off the part not refunded.
    <Fact>
    Public Sub RimborsoSpeseBarConLaRicevuta()
        ' The note is stored with a trailing space, which the lookup by its trimmed text does not find here.
        TestEnv.Scrivi("DatiCentro.mdb", "UPDATE NotePrest SET Notaprest = rtrim(Notaprest) WHERE CodicePrest = 'RS03'")
        Clic(Maschere.Paginiz, "PrimaNota_Click")
        Dim p = Maschere.PrimNot
        p.ComboBox1.SelectedIndex = p.ComboBox1.FindString("Rimborso Spese servizio bar")
        p.ComboBox2.SelectedIndex = p.ComboBox2.FindString("Gestione Centro")
        p.TextBox20.Text = "0001"
        InportoNRimb = "100"
        ' Setting Text from code leaves Modified false, so it is set to True after the text, as
        ' typing would leave it, before the handler runs twice.
        p.TextBox13.Text = "10" : p.TextBox13.Modified = True : Clic(p, "TextBox13_Validated") : Clic(p, "TextBox13_Validated")
        p.RadioButton3.Checked = True : Clic(p, "RadioButton3_Click", p.RadioButton3)
        ' A Yes is queued ahead of the save, as the answer to a question raised during it.
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        Clic(p, "Salvacli_Click")
        Assert.Equal({"RS03|10,00|70"}, Db("SELECT CodiceRimborso||'|'||InportoRimborso||'|'||InportoNonRimborso From Rimborsi"))
    End Sub

    ' A cash expense with the shop's receipt opens again from the list with its supplier and receipt number.
    <Fact>
    Public Sub MovimentoConScontrinoSiRiapreConIlFornitore()
        Clic(Maschere.Paginiz, "PrimaNota_Click")
        Dim p = Maschere.PrimNot
        ' The Yes is queued before the supplier name is typed: assigning an unknown supplier name
        ' can itself ask whether to add it, as FornitoreNuovoInseritoDalloScontrino shows.
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        p.TextBox34.Text = "ZETA" : p.TextBox35.Text = "123"
        Registra("Francobolli", "Gestione Centro", "12,50", p.RadioButton3)
        Clic(p, "Button1_Click")
        p.ListBox2.SelectedIndex = 0
        ' Supplier and receipt number come back from the saved movement once it is selected in the
        ' list.
        Assert.Equal({"ZETA", "123"}, {p.TextBox34.Text, p.TextBox35.Text})
    End Sub

    <Fact>
    Public Sub ControlloCassa()
        Registra("Incasso BAR", "Gestione Centro", "100", Maschere.PrimNot.RadioButton3)
        ' Button5 runs the cash check; with a single cash income of 100, the cash total shown is
        ' 100,00.
        Clic(Maschere.PrimNot, "Button5_Click")
        Assert.Equal("100,00", Maschere.PrimNot.TextBox7.Text)
        Assert.True(Maschere.PrimNot.GroupBox4.Visible)
    End Sub

    <Fact>
    Public Sub LicenzaNonAttivaTogliePrimaNotaEResocontiDallaStampa()
        ' StatoLice is changed before either form opens, so both open with printing disabled.
        StatoLice = "NOATTIVA"
        Clic(Maschere.Paginiz, "PrimaNota_Click")
        Clic(Maschere.Paginiz, "Consuntivi_Click")
        Assert.False(Maschere.PrimNot.STAMPA.Enabled)
        Assert.False(Maschere.Resocont.STAMPA.Enabled)
    End Sub

    <Fact>
    Public Sub NuovaDescrizioneConCodiceNuovo()
        Clic(Maschere.Paginiz, "PrimaNota_Click")
        Dim p = Maschere.PrimNot
        p.TextBox10.Text = "Pulizie straordinarie"
        Clic(p, "TextBox10_Validated")
        Assert.True(p.INSNOT.Visible)
        ' "I001" is already the code of Incasso BAR, so the box is emptied. "77" is then accepted
        ' and saved as "0077", padded to four digits, as the query below checks.
        p.TextBox28.Text = "I001" : Clic(p, "TextBox28_Validated")
        Assert.Equal("", p.TextBox28.Text)
        p.TextBox28.Text = "77" : Clic(p, "TextBox28_Validated")
        p.ComboBox4.SelectedIndex = 0
        ' Saved with no Movimento, which the insert allows, the note can still be chosen.
        p.TextBox31.Text = ""
        Clic(p, "Button7_Click")
        Assert.Equal({"Pulizie straordinarie"}, Db("SELECT Notaprest From noteprest Where CodicePrest='0077'"))
        Assert.False(p.INSNOT.Visible)
        ' Closing and reopening the form reloads the note combo from the table, so the new note is
        ' found there with its code.
        p.Close()
        Clic(Maschere.Paginiz, "PrimaNota_Click")
        p = Maschere.PrimNot
        p.ComboBox1.SelectedIndex = p.ComboBox1.FindString("Pulizie straordinarie")
        Assert.Equal("0077", p.TextBox9.Text)
    End Sub

    <Fact>
    Public Sub FornitoreNuovoInseritoDalloScontrino()
        Clic(Maschere.Paginiz, "PrimaNota_Click")
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        ' Assigning Text raises TextChanged as typing would; with the queued Yes, the supplier
        ' reaches fornitori with no save clicked.
        Maschere.PrimNot.TextBox34.Text = "FERRAMENTA ZETA"
        Assert.Contains("FERRAMENTA ZETA", Db("SELECT NomeFornitore From fornitori"))
    End Sub

    <Fact>
    Public Sub GruppoNuovoEContoCorrente()
        Registra("Francobolli", "Gestione Centro", "20", Maschere.PrimNot.RadioButton5)
        Dim p = Maschere.PrimNot
        ' The group form opened by Button8 keeps the cash book disabled until USCITA closes it;
        ' after that, the new group is in the combo.
        Clic(p, "Button8_Click")
        Assert.False(p.Enabled)
        Maschere.InsGruppiSpesa.TextBox2.Text = "Gite"
        Clic(Maschere.InsGruppiSpesa, "Command1_Click")
        Clic(Maschere.InsGruppiSpesa, "USCITA_Click")
        Assert.True(p.Enabled)
        Assert.Contains("Gite", p.ComboBox2.Items.Cast(Of String))
        ' Button9 opens the bank report, which lists the -20,00 transfer saved above.
        Clic(p, "Button9_Click")
        Assert.Equal("1", Maschere.ResocontBanc.Label7.Text)
        Assert.Contains("-20,00", Maschere.ResocontBanc.ListBox1.Items(0).ToString())
    End Sub

    <Fact>
    Public Sub ResocontoAnnualeTotalizzaEntrateEUscite()
        Registra("Incasso BAR", "Gestione Centro", "100", Maschere.PrimNot.RadioButton3)
        Registra("Francobolli", "Gestione Centro", "20", Maschere.PrimNot.RadioButton3)
        Clic(Maschere.Paginiz, "Consuntivi_Click")
        Dim r = Maschere.Resocont
        Assert.Contains(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("TOTALE   GENERALE") And l.Contains("100,00") And l.Contains("20,00"))
        ' 100,00 in and 20,00 out leave 80,00 as the year's balance.
        Assert.Equal("80,00", r.TextBox14.Text)
        r.ListBox1.SelectedIndex = r.ListBox1.Items.Cast(Of String).ToList().FindIndex(Function(l) l.Contains("Incasso BAR"))
        Clic(r, "ListBox1_Click")
        Assert.Contains(r.ListBox2.Items.Cast(Of String), Function(l) l.Contains("TOTALE") And l.Contains("100,00"))
        ' The year before, with no archive of its own, is told as not found once.
        TestEnv.Messaggi.Clear()
        Clic(r, "Command2_Click")
        Assert.Single(TestEnv.Messaggi, Function(m) m.Contains("non è stato trovato"))
        ' With Data ticked no voce shows a residual of the years before, the twenty-first neither.
        TestEnv.Scrivi("DatiCentro.mdb", "WITH RECURSIVE n(i) AS (SELECT 6 UNION ALL SELECT i + 1 FROM n WHERE i < 21) INSERT INTO VoceMov (VoceCostoMov) SELECT 'Voce ' || i FROM n")
        TestEnv.Scrivi("DatiCentro.mdb", "INSERT INTO NotePrest VALUES ('X021', 'Nota ventuno', 'Voce 21', 'E')")
        Incassi("X021", "40,00", Now.Year - 1)
        Clic(r, "Command8_Click")
        Assert.DoesNotContain(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("Residuo anno precedente"))
    End Sub

    ' The Cassa print: a voce that would start on row 45, after a voce of 32 notes, starts on the next sheet with its heading.
    <Fact>
    Public Sub StampaDelleVociSuDuePagine()
        TestEnv.Scrivi("DatiCentro.mdb", "INSERT INTO VoceMov (VoceCostoMov) VALUES ('Voce A'), ('Voce B')")
        ' printf pads the codes to Z001 through Z033. Notes 1 to 32 go under Voce A and note 33
        ' under Voce B, so with one 1,00 income each, Voce A totals 32,00.
        TestEnv.Scrivi("DatiCentro.mdb", "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 33) INSERT INTO NotePrest SELECT printf('Z%03d', i), 'Nota ' || i, CASE WHEN i < 33 THEN 'Voce A' ELSE 'Voce B' END, 'E' FROM n")
        Incassi("Z%", "1,00", Now.Year)
        Clic(Maschere.Paginiz, "Consuntivi_Click")
        Dim r = Maschere.Resocont
        Clic(r, "Command8_Click")
        r.RadioButton5.Checked = True : Clic(r, "RadioButton4_Click", r.RadioButton5)
        ' Carriage returns are dropped so that the patterns below can match line ends with \n
        ' alone.
        Dim stampa = Uscita(Cartelpdf, "resoconto Voci").Replace(vbCr, "")
        Assert.Matches("\t Totale Voce A\t +32,00\t +0,00\n\n\n\nSEGUE PAGINA", stampa)
        ' After the Foglio2 line the pattern skips seven lines to Voce B. It then expects that
        ' voce's previous-year residual row with zeros, followed by its note.
        Assert.Matches("Foglio2 ===[^\n]*\n(?:[^\n]*\n){7}Voce B\n\tResiduo anno precedente *\t +0,00\t +0,00\n\tNota 33 ", stampa)
    End Sub

    ' The reports keep the cents in December's cash and transfer expenses and in the balances, and an amount under 1,00
    ' (0,50, alone in its group and its heading): Mensile and its expenses, Gruppi, Gruppi-Movimenti, Trimestri, the year to close with its bank row, the Cassa view and its Pdf.
    <Fact>
    Public Sub ResocontiConICentesimi()
        ' All six movements fall on 15 December. Cash expenses of 12,50, 25 and one 0,50 make
        ' 38,00, and bank amounts of 200, 16 and the 0,50 cost make 216,50. The figures asserted
        ' below fit the other 0,50 being taken as income: 0,50 - 38,00 - 216,50 = -254,00.
        Dim p = Maschere.PrimNot, dic = "15/12/" & Now.Year
        Registra("Francobolli", "Gestione Centro", "12,50", p.RadioButton3, dic)
        Registra("Francobolli", "Gestione Centro", "25", p.RadioButton3, dic)
        Registra("Francobolli", "Gestione Centro", "200", p.RadioButton5, dic, "0,50")
        Registra("Francobolli", "Gestione Centro", "16", p.RadioButton5, dic)
        Registra("SIAE - per Tratt", "Tesseramento", "0,50", p.RadioButton3, dic)
        Registra("Addebito penale", "Tesseramento", "0,50", p.RadioButton3, dic)
        Clic(Maschere.Paginiz, "Consuntivi_Click")
        Dim r = Maschere.Resocont, generale = Function() r.ListBox1.Items.Cast(Of String).Single(Function(l) l.Contains("GENERALE"))
        Clic(r, "Command4_Click")
        Assert.Contains(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("Dicembre") And l.Contains(" 38,00 |") And l.Contains(" 216,50 |") And l.Contains(" -254,00 |"))
        ' TextBox10 holds the cash side alone: 0,50 - 38,00 = -37,50.
        Assert.Equal({"-254,00", "-37,50"}, {r.TextBox13.Text, r.TextBox10.Text})
        r.TextBox6.Text = "12 - Dicembre" : r.RadioButton3.Checked = True : Clic(r, "RadioButton2_Click", r.RadioButton3)
        Assert.Equal("-254,50", r.TextBox13.Text)
        Clic(r, "Command3_Click")
        Assert.Contains(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("TOTALI") And l.Contains(" 0,50 |") And l.Contains(" 38,00 |"))
        Clic(r, "Command10_Click")
        ' The general line ends with the 0,50 column and 254,50, which is 38,00 + 216,50.
        Assert.EndsWith(" 0,50 *     254,50", generale())
        Clic(r, "Command5_Click") : r.RadioButton11.Checked = True : Clic(r, "RadioButton8_Click", r.RadioButton11)
        Assert.EndsWith(" 0,50 *     254,50", generale())
        Clic(r, "Chiudigestione_Click") : Clic(Maschere.TrasfPrimNota, "Command2_Click")
        ' TrasfPrimNota shows 0,50 and 38,00, the cash income and the cash expenses of the year.
        Assert.Equal({"0,50", "38,00"}, {Maschere.TrasfPrimNota.TextBox2.Text, Maschere.TrasfPrimNota.TextBox3.Text})
        ' The bank row (bank movements -200,00, -16,00 and the fee -0,50) and the Cassa view's grand total.
        Assert.Equal({"0,00", "216,50", "-216,50"}, {Maschere.TrasfPrimNota.TextBox8.Text, Maschere.TrasfPrimNota.TextBox9.Text, Maschere.TrasfPrimNota.TextBox10.Text})
        ' After TrasfPrimNota closes, the Cassa view gives the same general line.
        Clic(Maschere.TrasfPrimNota, "USCITA_Click") : Clic(r, "Command8_Click")
        Assert.EndsWith(" 0,50 *     254,50", generale())
        ' Its Pdf lists each voce's notes, the 0,50 one too.
        r.RadioButton5.Checked = True : Clic(r, "RadioButton4_Click", r.RadioButton5)
        Assert.Matches("Attività interne\n[^\n]*\n\tSIAE[^\n]*\t +0,00\t +0,50\n", Uscita(Cartelpdf, "resoconto Voci"))
    End Sub

    ' Gruppi, Mov. gruppi and Note: a bank withdrawal raises the cash and lowers the bank; a group whose code (012) is not
    ' its place in the list is shown with its movements; the note chosen lists its own amounts.
    <Fact>
    Public Sub GruppiENoteConUnPrelievoDallaBanca()
        Registra("Incasso BAR", "Corso di nuoto", "30", Maschere.PrimNot.RadioButton3)
        ' Cash of 30 plus 100 drawn from the bank gives 130,00 of liquidity, and the bank falls by
        ' 100,00.
        Registra("Prelievo dalla banca", "Gestione Centro", "100", Maschere.PrimNot.RadioButton6)
        Clic(Maschere.Paginiz, "Consuntivi_Click")
        Dim r = Maschere.Resocont, righe = Function() r.ListBox1.Items.Cast(Of String).ToList()
        Clic(r, "Command3_Click")
        Assert.Contains(righe(), Function(l) l.StartsWith("| LIGUIDITA'") And l.Contains(" 130,00 |"))
        Assert.Contains(righe(), Function(l) l.StartsWith("| CONTO CORRENTE") And l.Contains(" -100,00 |"))
        Clic(r, "Command10_Click")
        ' Registra chose the group Corso di nuoto by its name alone; the listing shows it with its
        ' code 012.
        Assert.Contains("012 - Corso di nuoto", righe())
        Clic(r, "Command6_Click")
        ' FindString matches the start of each item, so the note is chosen by its code; the last
        ' line then lists its 30,00.
        r.ComboBox1.SelectedIndex = r.ComboBox1.FindString("I001")
        Assert.Matches("^ +Incasso BAR[^*]* \* +30,00 \* +0,00$", righe().Last())
    End Sub

    <Fact>
    Public Sub MensileEGruppiConIlDettaglioDavanti()
        Registra("Incasso BAR", "Gestione Centro", "100", Maschere.PrimNot.RadioButton3)
        Clic(Maschere.Paginiz, "Consuntivi_Click")
        Dim r = Maschere.Resocont
        Clic(r, "Command4_Click")
        Dim righe = r.ListBox1.Items.Cast(Of String).ToList()
        ' A line without "|" is selected and its event run first, then the current month's line;
        ' ListBox2 is shown after the second.
        r.ListBox1.SelectedIndex = righe.FindIndex(Function(l) Not l.Contains("|"))
        Evento(r.ListBox1)
        r.ListBox1.SelectedIndex = righe.FindIndex(Function(l) l.Contains(nmese(Now.Month)))
        Evento(r.ListBox1)
        Assert.True(r.ListBox2.Visible)
        ' A lower child index stands higher in the z-order, so ListBox2 and ListBox3 are drawn in
        ' front of ListBox1.
        Assert.True(r.Controls.GetChildIndex(r.ListBox2) < r.Controls.GetChildIndex(r.ListBox1) And r.Controls.GetChildIndex(r.ListBox3) < r.Controls.GetChildIndex(r.ListBox1))
        Clic(r, "Command3_Click")
        ' The three buttons have their events run in this order; Incasso BAR is listed afterwards.
        For Each b In {r.RadioButton7, r.RadioButton3, r.RadioButton2}
            Evento(b)
        Next
        Assert.Contains(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("Incasso BAR"))
    End Sub

    <Fact>
    Public Sub ResocontoGiornalieroCancellaUnMovimento()
        Registra("Incasso BAR", "Gestione Centro", "100", Maschere.PrimNot.RadioButton3)
        Registra("Francobolli", "Gestione Centro", "20", Maschere.PrimNot.RadioButton3)
        Clic(Maschere.Paginiz, "ResocontoGior_Click")
        Dim r = Maschere.Resocont
        Assert.Contains(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("Francobolli per lettere"))
        ' Cancella is clicked before the line is picked. With the queued Yes, the following list
        ' click then deletes the Francobolli movement from the table and from the list.
        Clic(r, "Cancella_Click")
        r.ListBox1.SelectedIndex = r.ListBox1.Items.Cast(Of String).ToList().FindIndex(Function(l) l.Contains("Francobolli"))
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        Clic(r, "ListBox1_Click")
        Assert.Equal({"I001"}, Db("SELECT Movimento From PrimaNota"))
        Assert.DoesNotContain(r.ListBox1.Items.Cast(Of String), Function(l) l.Contains("Francobolli"))
    End Sub

    <Fact>
    Public Sub TrasferimentoInArchivioERendicontoPerCassa()
        Registra("Incasso BAR", "Gestione Centro", "100", Maschere.PrimNot.RadioButton3)
        ' A 0,50 income goes with the 100, so both rows add up later to 100,50 under A2.1E.
        Registra("Incasso BAR", "Gestione Centro", "0,50", Maschere.PrimNot.RadioButton3)
        Clic(Maschere.Paginiz, "Consuntivi_Click")
        Clic(Maschere.Resocont, "Chiudigestione_Click")
        Clic(Maschere.TrasfPrimNota, "Command1_Click")
        ' The archive file's name ends with the current year, and both cash-book rows were copied
        ' into it.
        Assert.Equal({"I001", "I001"}, TestEnv.Leggi("ArchivioConteggi" & Now.Year & ".mdb", "SELECT Movimento From PrimaNota"))
        Clic(Maschere.TrasfPrimNota, "USCITA_Click")
        Assert.True(Maschere.Resocont.Visible)
        ' Both bar takings under the rendiconto's heading A2.1E, as a note with that cash code gives them.
        TestEnv.Scrivi("DatiCentro.mdb", "UPDATE PrimaNota SET TipoMov = 'A2.1E'")
        Clic(Maschere.Resocont, "Button1_Click")
        Assert.Equal(CStr(Now.Year), Maschere.RendicontoCassa.Label249.Text)
        Assert.Contains(Maschere.RendicontoCassa.ListBox1.Items.Cast(Of String), Function(l) l.StartsWith("TOTALE ENTRATE"))
        Assert.Contains(Maschere.RendicontoCassa.ListBox1.Items.Cast(Of String), Function(l) l.StartsWith("A2.1E") And l.Contains(" 100,50 "))
        ' The Cassa view lists them under their code too.
        Clic(Maschere.Resocont, "Command8_Click")
        Assert.Contains(Maschere.Resocont.ListBox1.Items.Cast(Of String), Function(l) l.StartsWith("A2.1E") And l.Contains(" 100,50 *"))
    End Sub

    ' The bar's expense group 019, created from Prima Nota (NUOVO gruppo).
    Private Sub GruppoBar()
        Clic(Maschere.Paginiz, "PrimaNota_Click")
        Clic(Maschere.PrimNot, "Button8_Click")
        ' The code 019 is typed into TextBox1, while GruppoNuovoEContoCorrente sets only a name.
        Maschere.InsGruppiSpesa.TextBox1.Text = "019" : Maschere.InsGruppiSpesa.TextBox2.Text = "Bar"
        Clic(Maschere.InsGruppiSpesa, "Command1_Click") : Clic(Maschere.InsGruppiSpesa, "USCITA_Click")
    End Sub

    <Fact>
    Public Sub CompensoBarPrimaQuindicina()
        GruppoBar()
        ' Format pads the month to two digits, so in March the date reads "05/03/" plus the year,
        ' in the current month's first half.
        Registra("Incasso BAR", "Bar", "200", Maschere.PrimNot.RadioButton3, "05/" & Format(Now.Month, "00") & "/" & Now.Year)
        Clic(Maschere.Paginiz, "MovimentiBar_Click")
        Dim s = Maschere.SITUBAR
        Assert.Equal("200,00", s.TextBox7.Text)
        s.RadioButton1.Checked = True : Clic(s, "RadioButton1_Click")
        s.TextBox12.Text = "30" : Clic(s, "Button6_Click")
        ' 60,00 is 30 per cent of the 200,00 bar takings shown in TextBox7.
        Assert.Equal("60,00", s.TextBox13.Text)
        s.TextBox15.Text = "0001"
        Clic(s, "SalvaRim_Click")
        ' The saved period reads "Prima Quindicina - ", then TextBox4's text and the year,
        ' followed by the amount 60,00.
        Assert.Equal({"Prima Quindicina - " & s.TextBox4.Text & " - " & Now.Year & " 60,00"}, Db("SELECT PeriodoRimborso||' '||InportoRimborso From Rimborsi"))
        ' Running Inizio again after the save leaves the first half-month's button disabled.
        s.Inizio()
        Assert.False(s.RadioButton1.Enabled)
    End Sub

    ' The bar's expenses of the year, of the month and of each half-month keep an amount under 1,00.
    <Fact>
    Public Sub SituazioneBarConICentesimi()
        GruppoBar()
        For Each g In {"05", "20"}
            ' The 5th falls in the first half of December and the 20th in the second, so the year
            ' and the month show 1,00 and each half-month shows 0,50.
            Registra("Prodotti per il bar", "Bar", "0,50", Maschere.PrimNot.RadioButton3, g & "/12/" & Now.Year)
        Next
        Clic(Maschere.Paginiz, "MovimentiBar_Click")
        Dim s = Maschere.SITUBAR
        s.Label5.Text = "11" : Clic(s, "Command3_Click", s.Command4)
        Assert.Equal({"1,00", "1,00", "0,50", "0,50"}, {s.TextBox3.Text, s.TextBox6.Text, s.TextBox9.Text, s.TextBox10.Text})
    End Sub

    ' The bar fee receipt takes its period from Label11 and its end date from Label20.
    <Fact>
    Public Sub RicevutaCompensoBarConPeriodoEData()
        Clic(Maschere.Paginiz, "MovimentiBar_Click")
        Dim s = Maschere.SITUBAR
        ' No bar movement is saved here; the takings and the fee are written straight into the
        ' form.
        s.TextBox7.Text = "200,00"
        s.RadioButton1.Checked = True : Clic(s, "RadioButton1_Click")
        s.TextBox16.Text = "ROSSI MARIO" : s.TextBox15.Text = "0001" : s.TextBox13.Text = "60,00"
        Clic(s, "Stampa_Click")
        Dim pdf = Uscita(CartellaElab, " Ricevuta per compenzo Bar - ROSSI MARIO - Prima Quindicina")
        ' The 15th of the current month and year, the end of the first half-month, must appear on
        ' the receipt, while USCITE must not.
        Assert.Contains("15/" & Format(Now.Month, "00") & "/" & Now.Year, pdf)
        Assert.DoesNotContain("USCITE", pdf)
    End Sub
End Class
