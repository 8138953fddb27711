''' <summary>
''' The office jobs (invoices due, suppliers, protocol, penalty, operators, logos, help), each started from Paginiz or
''' the form that opens it and run through the program's own handlers on a new data folder.
''' </summary>
Public Class OfficeTests

    ' An invoice entered as the user does it: Scadenzario from Paginiz, NUOVO, number, supplier, amount, group, description, save.
    Private Shared Function NuovaFattura(numero As String, importo As String) As Scadenzario
        ' The Scadensario button checks this permission flag. When the flag is left blank, the
        ' click is refused, as OgniVoceRifiutaLOperatoreSenzaPermesso expects.
        AttivoFlag2 = "SI"
        Evento(Maschere.Paginiz.Scadensario, "Click")
        ' The form is read after the click, so the helper fills the same instance the handler
        ' opened. Callers keep working on it through the returned value.
        Dim s = Maschere.Scadenzario
        ' Pressing scrivi first puts the form into new-entry mode. In that mode, validating an
        ' existing number reports it as already present (see the second half of
        ' FatturaInseritaERitrovataConLeDateAlloroPosto).
        Evento(s.scrivi, "Click")
        ' Setting Text does not raise Validated in WinForms, so each value that needs checking or
        ' formatting is followed by an explicit Validated.
        s.TextBox1.Text = numero : Evento(s.TextBox1, "Validated")
        ' The supplier name is set without validation. ElencoFattureDellAnnoEPerFornitoreEStampa
        ' later saves a supplier with the same name, so its invoices can be listed under it.
        s.TextBox9.Text = "ACME"
        ' The amount is typed with a comma decimal, "122,00", which is the form the database row
        ' keeps.
        s.TextBox2.Text = importo : Evento(s.TextBox2, "Validated")
        s.ComboBox2.SelectedIndex = 0
        ' ComboBox4 holds descriptions as "description - code" (see
        ' DescrizioneAggiuntaEModificataDalloScadenzario). Index 0 is simply the first one loaded.
        s.ComboBox4.SelectedIndex = 0
        ' The due date is 31 March of the current year and the invoice date is 1 March.
        ' FatturaInseritaERitrovataConLeDateAlloroPosto checks that each comes back in its own
        ' box.
        s.DateTimePicker1.Value = New Date(Now.Year, 3, 31)
        s.DateTimePicker2.Value = New Date(Now.Year, 3, 1)
        ' Saving happens even when the number is empty. SenzaNumeroNonSalva relies on this to see
        ' the save refused.
        Evento(s.disco, "Click")
        Return s
    End Function

    ''' <summary>
    ''' Callers pass the stored number with its year suffix, e.g. "0020.26". The search box is
    ''' TextBox1, the same box the number is typed into.
    ''' </summary>
    Private Shared Sub Cerca(s As Scadenzario, numero As String)
        s.TextBox1.Text = numero
        Evento(s.Cerca, "Click")
    End Sub

    ' The invoice found again from Spunta, Pagato ticked and the way of payment chosen.
    Private Shared Sub Pagamento(s As Scadenzario, numero As String, modo As RadioButton)
        ' Spunta comes before the search in every payment here. The search that follows then shows
        ' the payment controls that CheckBox1, the payment options and SalvaPag belong to.
        Evento(s.Spunta, "Click")
        Cerca(s, numero)
        ' If SalvaPag is pressed with neither this tick nor a payment way chosen, it reports
        ' NESSUN PAGAMENTO INSERITO and posts nothing (FatturaPagataConBonificoPoiCancellata).
        s.CheckBox1.Checked = True
        ' The option is both checked and clicked, so its Click handler runs as it would for a
        ' user. Option5 is used for transfers and Option4 for cheques.
        modo.Checked = True : Evento(modo, "Click")
    End Sub

    <Fact>
    Public Sub FatturaInseritaERitrovataConLeDateAlloroPosto()
        ' Each test starts on a new data folder. That is why Single() can expect exactly the rows
        ' this test wrote.
        TestEnv.Avvia()
        Dim s = NuovaFattura("0012", "122,00")
        ' The stored number is the typed one plus "." and the year's last two digits, e.g. "0012"
        ' becomes "0012.26".
        Dim numero = "0012." & Right(Now.Year, 2)
        Dim f = Righe(Connessione, "SELECT * From scadenzario").Single()
        Assert.Equal(numero, f("NumeroDocumento"))
        Assert.Equal("122,00", f("ImportoFattura"))
        ' A new invoice is stored unpaid as "0". The payment test sees it turn to "1".
        Assert.Equal("0", f("Pagato"))
        ' TextBox5 is expected to count the invoices, here only the one just saved.
        Assert.Equal("1", s.TextBox5.Text)
        ' The year's unpaid total is listed, and nothing of its group lies over the list.
        Assert.Contains(Now.Year & " - 122,00", s.ListBox1.Items.Cast(Of String))
        ' In WinForms, controls earlier in a Controls collection are drawn in front. Taking the
        ' controls before ListBox1 and requiring that no visible one overlaps it checks that
        ' nothing covers the list.
        Assert.Empty(s.FattInsol.Controls.Cast(Of Control).TakeWhile(Function(c) c IsNot s.ListBox1).Where(Function(c) c.Visible And c.Bounds.IntersectsWith(s.ListBox1.Bounds)))
        ' The same number again is offered for editing, with the due date in TextBox20 and the invoice date in TextBox21.
        Evento(s.scrivi, "Click")
        ' The answer is queued before the validation, because the duplicate-number question is
        ' asked inside the Validated handler. Yes loads the stored invoice for editing.
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        ' Only "0012" is typed, without the year suffix, and it is still recognised as the saved
        ' "0012.YY".
        s.TextBox1.Text = "0012" : Evento(s.TextBox1, "Validated")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("già presente"))
        ' CDate reads the box text with the current culture, so the dates are compared as Date
        ' values and not as strings.
        Assert.Equal(New Date(Now.Year, 3, 31), CDate(s.TextBox20.Text))
        Assert.Equal(New Date(Now.Year, 3, 1), CDate(s.TextBox21.Text))
    End Sub

    <Fact>
    Public Sub SenzaNumeroNonSalva()
        TestEnv.Avvia()
        ' Only the number is missing; every other field is filled and save is still pressed.
        NuovaFattura("", "50,00")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("NUMERO DOCUMENTO"))
        Assert.Empty(Righe(Connessione, "SELECT * From scadenzario"))
    End Sub

    <Fact>
    Public Sub FatturaCercataEModificata()
        TestEnv.Avvia()
        Dim s = NuovaFattura("0020", "100,00")
        ' The search needs the full stored number, "0020." plus the year's two digits, and it
        ' loads the amount back into TextBox2.
        Cerca(s, "0020." & Right(Now.Year, 2))
        Assert.Equal("100,00", s.TextBox2.Text)
        ' MODDOC switches the loaded invoice to editing. The later disco then updates the same
        ' row, and the Single() on the final check proves no second row was added.
        Evento(s.MODDOC, "Click")
        ' VAT entered while the taxable amount is empty: the total is the VAT alone.
        s.TextBox25.Text = "" : s.TextBox23.Text = "22" : Evento(s.TextBox23, "Validated")
        Assert.Equal("22,00", s.TextBox2.Text)
        ' Taxable 5.000,00 and VAT 1.100,00 make 6.100,00, each box left twice.
        s.TextBox25.Text = "5000" : Evento(s.TextBox25, "Validated")
        s.TextBox23.Text = "1100" : Evento(s.TextBox23, "Validated") : Evento(s.TextBox23, "Validated")
        Evento(s.TextBox25, "Validated")
        Assert.Equal("6.100,00", s.TextBox2.Text)
        ' The total box is overwritten directly. The value saved is this last one, not the one
        ' computed from taxable and VAT.
        s.TextBox2.Text = "150,00" : Evento(s.TextBox2, "Validated")
        Evento(s.disco, "Click")
        Assert.Equal("150,00", Righe(Connessione, "SELECT * From scadenzario").Single()("ImportoFattura"))
    End Sub

    <Fact>
    Public Sub FatturaPagataConBonificoPoiCancellata()
        TestEnv.Avvia()
        Dim s = NuovaFattura("0030", "122,00")
        Dim numero = "0030." & Right(Now.Year, 2)
        Evento(s.Spunta, "Click")
        Cerca(s, numero)
        ' This save runs before any tick or payment way is chosen, to see it refused.
        Evento(s.SalvaPag, "Click")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("NESSUN PAGAMENTO INSERITO"))
        ' The refused save leaves PrimaNota empty, so the two rows checked later come only from
        ' the real payment.
        Assert.Empty(Righe(Connessione, "SELECT * From PrimaNota"))
        Pagamento(s, numero, s.Option5)
        ' TextBox19 is the transfer fee, posted as its own movement after the invoice amount.
        s.TextBox19.Text = "1,50"
        Evento(s.SalvaPag, "Click")
        Assert.Equal("1", Righe(Connessione, "SELECT * From scadenzario").Single()("Pagato"))
        Dim pn = Righe(Connessione, "SELECT * From PrimaNota")
        ' PrimaNota gets two rows in this order: the invoice amount, then the fee.
        Assert.Equal({"122,00", "1,50"}, pn.Select(Function(r) CStr(r("ImportoMov"))))
        Assert.Equal("0043", pn(1)("Movimento"))
        ' Both movements carry the invoice's stored number as Documento, so they can be traced
        ' back to it.
        Assert.All(pn, Sub(r) Assert.Equal(numero, r("Documento")))
        ' The bank account receives the same two amounts as negatives. The column name
        ' ImpoertMovContoC is used as it stands.
        Assert.Equal({"-122,00", "-1,50"}, Righe(Connessione, "SELECT * From ContoCorrente").Select(Function(r) CStr(r("ImpoertMovContoC"))))
        ' The paid invoice found again shows the payment panel; its bin deletes it.
        Cerca(s, numero)
        Assert.True(s.Cestino.Visible)
        ' Yes is queued for the delete confirmation the bin asks for.
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        Evento(s.Cestino, "Click")
        ' Only the invoice row is checked after the delete; the PrimaNota and ContoCorrente rows
        ' are not looked at.
        Assert.Empty(Righe(Connessione, "SELECT * From scadenzario"))
    End Sub

    ' A transfer fee of six characters (100,00) is posted as the fee, not as the invoice's amount.
    <Fact>
    Public Sub CommissioneDelBonificoDiSeiCaratteri()
        TestEnv.Avvia()
        Dim s = NuovaFattura("0032", "122,00")
        Pagamento(s, "0032." & Right(Now.Year, 2), s.Option5)
        ' The fee "100,00" has the same length as the invoice amount "122,00", so the fee is the
        ' only thing that tells the two movements apart.
        s.TextBox19.Text = "100,00"
        Evento(s.SalvaPag, "Click")
        Assert.Equal({"122,00", "100,00"}, Righe(Connessione, "SELECT * From PrimaNota").Select(Function(r) CStr(r("ImportoMov"))))
    End Sub

    ' A cheque payment posts the cheque number, not the caption of the cheque group.
    <Fact>
    Public Sub FatturaPagataConAssegnoNeRegistraIlNumero()
        TestEnv.Avvia()
        Dim s = NuovaFattura("0031", "80,00")
        Pagamento(s, "0031." & Right(Now.Year, 2), s.Option4)
        ' The cheque number is validated so its handler records it before the save.
        s.TextBox12.Text = "101" : Evento(s.TextBox12, "Validated")
        Evento(s.SalvaPag, "Click")
        ' The cheque number reaches both PrimaNota and ContoCorrente. Only one row is posted to
        ' each, because no fee was entered.
        Assert.Equal("101", Righe(Connessione, "SELECT * From PrimaNota").Single()("NumeroAssegno"))
        Assert.Equal("101", Righe(Connessione, "SELECT * From ContoCorrente").Single()("Assegno"))
    End Sub

    <Fact>
    Public Sub ElencoFattureDellAnnoEPerFornitoreEStampa()
        ' Avvia returns the new data folder. Printed pages are looked for under its
        ' Stampe\Stampati.
        Dim cartella = TestEnv.Avvia()
        Dim s = NuovaFattura("0040", "100,00")
        ' The second invoice is entered on the same form with the same supplier, giving two
        ' invoices for one supplier.
        NuovaFattura("0041", "50,00")
        Evento(s.Command7, "Click")
        ' Command7 opens Fornitori, and a supplier named like the invoices' TextBox9 is saved so
        ' the list can group them under it.
        Evento(Maschere.Fornitori.Nuovo, "Click")
        Maschere.Fornitori.TextBox2.Text = "ACME"
        Evento(Maschere.Fornitori.SalvaForn, "Click")
        ' schermo opens VisuScadenzario with the year's invoices.
        Evento(s.schermo, "Click")
        Dim v = Maschere.VisuScadenzario
        Assert.True(v.Visible)
        Assert.Equal("2", v.TextBox5.Text)
        ' Worked numbers: the two invoices are 100,00 and 50,00, so the count is 2 and the total
        ' is 150,00.
        Assert.Equal("150,00", v.TextBox2.Text)
        ' The only supplier, ACME, is chosen. The per-supplier list then appears, and Rigal2 is
        ' expected to count its two rows.
        v.ComboBox1.SelectedIndex = 0
        Assert.True(v.ListBox2.Visible)
        Assert.Equal(2, Rigal2)
        ' Button1 prints exactly one page, and that page must show the second invoice's number.
        Evento(v.Button1, "Click")
        Dim pagina = Directory.GetFiles(Path.Combine(cartella, "Stampe", "Stampati")).Single()
        Assert.Contains("0041." & Right(Now.Year, 2), IO.File.ReadAllText(pagina))
        ' Button3 returns to Scadenzario, which must be visible again.
        Evento(v.Button3, "Click")
        Assert.True(s.Visible)
    End Sub

    <Fact>
    Public Sub DescrizioneAggiuntaEModificataDalloScadenzario()
        TestEnv.Avvia()
        AttivoFlag2 = "SI"
        Evento(Maschere.Paginiz.Scadensario, "Click")
        Dim s = Maschere.Scadenzario, n = Maschere.InsNote
        ' Button1 opens InsNote and disables Scadenzario; closing InsNote enables it again, as
        ' checked at the end.
        Evento(s.Button1, "Click")
        Assert.False(s.Enabled)
        n.TextBox1.Text = "ZZ01" : n.TextBox2.Text = "Cancelleria"
        ' The save is refused while the group and the exit code are still unchosen.
        Evento(n.Button1, "Click")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("Mancano alcuni dati"))
        n.ComboBox1.SelectedIndex = 0 : n.CODUSC.SelectedIndex = 0
        Evento(n.Button1, "Click")
        ' The saved entry is listed as "ZZ01 - ...". Selecting it makes the next save replace its
        ' text; the Single() below shows no second row was made.
        n.ListBox1.SelectedIndex = n.ListBox1.FindString("ZZ01 - ")
        n.TextBox2.Text = "Cancelleria ufficio"
        Evento(n.Button1, "Click")
        ' Button2 closes InsNote. After that, ComboBox4 in Scadenzario lists the entry as
        ' "description - code".
        Evento(n.Button2, "Click")
        Dim r = Righe(Connessione, "SELECT * From noteprest Where CodicePrest=?", "ZZ01").Single()
        Assert.Equal("Cancelleria ufficio", r("Notaprest"))
        ' The stored Movimento is the exit code chosen in CODUSC.
        Assert.Equal(n.CODUSC.Items(0), r("Movimento"))
        Assert.True(s.Enabled)
        Assert.Contains("Cancelleria ufficio - ZZ01", s.ComboBox4.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub FornitoreAggiuntoModificatoECancellato()
        TestEnv.Avvia()
        AttivoFlag2 = "SI"
        Evento(Maschere.Paginiz.Scadensario, "Click")
        Dim s = Maschere.Scadenzario, f = Maschere.Fornitori
        Evento(s.Command7, "Click")
        Evento(f.Nuovo, "Click")
        ' TextBox2 is the name and TextBox3 the address. Saving copies the name into the invoice's
        ' supplier box.
        f.TextBox2.Text = "ACME SRL" : f.TextBox3.Text = "VIA ROMA 1"
        Evento(f.SalvaForn, "Click")
        Assert.Equal("ACME SRL", s.TextBox9.Text)
        Assert.True(s.Enabled)
        Evento(s.Command7, "Click")
        ' Modifica and then choosing the supplier in ComboBox1 loads it for editing. The save
        ' below updates the same row, which still carries code "0001".
        Evento(f.Modifica, "Click")
        f.ComboBox1.SelectedIndex = 0
        f.TextBox7.Text = "06123"
        Evento(f.SalvaForn, "Click")
        Dim r = Righe(Connessione, "SELECT * From Fornitori").Single()
        Assert.Equal("0001", r("CodiceFornitore"))
        Assert.Equal("06123", r("TelefonoFornitore"))
        Evento(s.Command7, "Click")
        Evento(f.Modifica, "Click")
        f.ComboBox1.SelectedIndex = 0
        ' The deletion question is answered Yes. The row stays in the table, but its name becomes
        ' "CANC".
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        Evento(f.Cancella, "Click")
        Evento(f.SalvaForn, "Click")
        Assert.Equal("CANC", Righe(Connessione, "SELECT * From Fornitori").Single()("NomeFornitore"))
    End Sub

    <Fact>
    Public Sub ProtocolliNumeratiPerAnnoEModificati()
        TestEnv.Avvia()
        ' AttivoFlag8 is the permission the GestProtocollo button checks.
        AttivoFlag8 = "SI" : StatoLice = "NOATTIVA"
        Evento(Maschere.Paginiz.GestProtocollo, "Click")
        Dim p = Maschere.Protocollo, aa = Right(Now.Year, 2)
        ' Printing is disabled when the form opens.
        Assert.False(p.Stampa.Enabled)
        p.ComboBox1.SelectedIndex = 1
        ' Only a direction is chosen, with no recipient or subject, so this save writes no row.
        Evento(p.SALVACLI, "Click")
        Assert.Empty(Righe(Connessione, "SELECT * From Protocolli"))
        ' RICHIESTA comes in (ENTRATA), RISPOSTA goes out (USCITA); editing the incoming one keeps it incoming.
        For Each oggetto In {"RICHIESTA", "RISPOSTA"}
            ' ComboBox1 index 0 gives an incoming entry and index 1 an outgoing one, stored as "E"
            ' and "U".
            p.ComboBox1.SelectedIndex = If(oggetto = "RICHIESTA", 0, 1)
            p.TextBox3.Text = "COMUNE" : Evento(p.TextBox3, "Validated")
            p.TextBox4.Text = oggetto : Evento(p.TextBox4, "Validated")
            p.ComboBox2.SelectedIndex = 0
            Evento(p.SALVACLI, "Click")
        Next
        ' Listing and selecting the first row loads RICHIESTA into the form. Saving with a new
        ' subject then edits protocol 001 instead of adding another.
        Evento(p.VediElenco, "Click")
        p.ListBox1.SelectedIndex = 0
        ' A double-click opens the row's PDF where there is one; with none it does nothing.
        Evento(p.ListBox1, "DoubleClick")
        p.TextBox4.Text = "RICHIESTA DATI"
        Evento(p.SALVACLI, "Click")
        Dim prot = Righe(Connessione, "SELECT * From Protocolli Where AnnoProt=?", CStr(Now.Year))
        ' Numbers are three digits, a dash and the year's last two digits, counted per year:
        ' "001-YY" then "002-YY".
        Assert.Equal({"001-" & aa, "002-" & aa}, prot.Select(Function(r) CStr(r("NumeroProt"))))
        Assert.Equal({"RICHIESTA DATI", "RISPOSTA"}, prot.Select(Function(r) CStr(r("OggettoProt"))))
        Assert.Equal({"E", "U"}, prot.Select(Function(r) CStr(r("SituazioneProt"))))
        ' Saved with no direction chosen, an entry has none, not the one saved or listed last.
        p.TextBox3.Text = "COMUNE" : Evento(p.TextBox3, "Validated")
        p.TextBox4.Text = "AVVISO" : Evento(p.TextBox4, "Validated")
        p.ComboBox2.SelectedIndex = 0
        ' The number box is validated before saving, so the entry is not treated as an edit of the
        ' protocol loaded earlier.
        Evento(p.TextBox1, "Validated")
        Evento(p.SALVACLI, "Click")
        Assert.Equal("", CStr(Righe(Connessione, "SELECT * From Protocolli Where OggettoProt='AVVISO'").Single()("SituazioneProt")))
        ' From the thousandth entry of the year the number is longer than six characters and is left as it is.
        TestEnv.Scrivi("DatiCentro.mdb", "WITH RECURSIVE n(i) AS (SELECT 4 UNION ALL SELECT i + 1 FROM n WHERE i < 1000) " &
                       "INSERT INTO Protocolli (NumeroProt, AnnoProt, SituazioneProt, DataProt, OggettoProt, DestinatarioProt, ModalitaInvioProt, EmailProt) " &
                       "SELECT printf('%03d-" & aa & "', i), '" & Now.Year & "', 'E', '01/02/" & Now.Year & "', 'AVVISO', 'COMUNE', 'FAX', '' FROM n")
        ' With protocols 001 to 003 already saved, the insert above adds numbers 4 to 1000, so the
        ' list holds 1000 entries for the year.
        Evento(p.VediElenco, "Click") : Evento(p.Command2, "Click")
        Assert.Equal("1000-" & aa, p.TextBox1.Text)
        p.ComboBox1.SelectedIndex = 1
        ' Worked numbers: the last number "1000-YY" is followed by 1001, and the full four digits
        ' are kept in "1001-YY".
        Assert.Equal("1001-" & aa, p.TextBox6.Text)
    End Sub

    <Fact>
    Public Sub PenaleDelDieciPerCentoSullaRevoca()
        TestEnv.Avvia()
        Dim p = Maschere.Penale
        Maschere.Contr_Soci.TextBox13.Text = "100,00"
        p.TextBox1.Text = "200,00" : p.TextBox5.Text = "100,00"
        ' The answer is queued before Show, because a question is asked while the form opens.
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        p.Show()
        ' A 10 % penalty is entered and validated.
        p.TextBox2.Text = "10" : Evento(p.TextBox2, "Validated")
        Evento(p.Button1, "Click")
        ' Worked numbers: 10 % of 200,00 is 20,00, and 100,00 minus 20,00 leaves 80,00 in
        ' Contr_Soci.
        Assert.Equal("20,00", Maschere.Contr_Soci.TextBox43.Text)
        Assert.Equal("80,00", Maschere.Contr_Soci.TextBox44.Text)
        ' The penalty leaves AddPen and provenienza set in shared state, for the form that opened
        ' it to read.
        Assert.Equal("SI", AddPen)
        Assert.Equal("REVOCA", provenienza)
        ' A base with a thousands separator: 10 % of 1.234,00.
        p.TextBox6.Text = "1.234,00" : Evento(p.TextBox2, "Validated")
        Assert.Equal("123,00", p.TextBox3.Text)
    End Sub

    <Fact>
    Public Sub NuovoOperatoreConPasswordInizialeERifiutoDelDoppione()
        TestEnv.Avvia()
        ' AttivoFlag10 is the permission the Button65 button checks.
        AttivoFlag10 = "SI"
        Evento(Maschere.Paginiz.Button65, "Click")
        Dim o = Maschere.NuovoOper
        ' Pressing save with an empty user name is refused with "USER non inserito".
        Evento(o.Button1, "Click")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("USER non inserito"))
        ' The name is typed in lower case but stored in upper case, as "MARIO".
        o.TextBox1.Text = "mario" : Evento(o.TextBox1, "LostFocus")
        Evento(o.Button1, "Click")
        Dim u = Righe(ConnessioneU, "SELECT * From Utenti Where Username=?", "MARIO").Single()
        ' A new operator gets the initial password "123456", the role OPERATORE, Flag2 set to SI
        ' and Flag10 set to NO.
        Assert.Equal("123456", u("Passw"))
        Assert.Equal("OPERATORE", u("Ruolo"))
        Assert.Equal("SI", u("Flag2"))
        Assert.Equal("NO", u("Flag10"))
        ' "Mario" matches the stored "MARIO" regardless of case. The duplicate is reported and the
        ' box is emptied.
        o.TextBox1.Text = "Mario" : Evento(o.TextBox1, "LostFocus")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("già creato"))
        Assert.Equal("", o.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub IconaBaseCopiataERicaricataSenzaToccarLaSeSiRisponeNo()
        Dim cartella = TestEnv.Avvia()
        AttivoFlag12 = "SI"
        ' A small JPEG is written into the data folder so the program has a picture to copy.
        Using b As New Drawing.Bitmap(4, 4)
            b.Save(Path.Combine(cartella, "centro.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Evento(Maschere.Paginiz.Button52, "Click")
        Dim c = Maschere.CaricaLoghi
        ' A format ticked before any folder is chosen lists nothing.
        Evento(c.CheckBox2, "Click")
        Assert.Empty(c.FilesList.Items)
        ' The path the drive and folder lists give (browsing /tmp itself lists thousands of folders).
        c.TextBox1.Text = Path.Combine(cartella, "centro.jpg")
        ' Gest_LogoB copies the chosen file to Logo-stampe\IconaBase.jpg and loads it into Logo3
        ' on Paginiz.
        Evento(c.Gest_LogoB, "Click")
        Dim copia = Path.Combine(cartella, "Logo-stampe", "IconaBase.jpg")
        Assert.True(IO.File.Exists(copia))
        Assert.NotNull(Maschere.Paginiz.Logo3.Image)
        ' No is queued for the question asked when IconaBase.jpg already exists.
        TestEnv.Risposte.Enqueue(DialogResult.No)
        ' The box is unchecked again so the second click runs the copy once more.
        c.Gest_LogoB.Checked = False
        Evento(c.Gest_LogoB, "Click")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("il File esiste"))
        Assert.True(IO.File.Exists(copia))
        ' Answering No leaves the existing copy in place and writes no second file beside it.
        Assert.False(IO.File.Exists(Path.Combine(cartella, "Logo-stampe", "IconaBase-.jpg")))
    End Sub

    ' The event picture chosen is copied into the logo folder and loaded again by the start (Legge_Icone).
    <Fact>
    Public Sub ImmagineEventoSceltaRicaricataAllAvvio()
        Dim cartella = TestEnv.Avvia()
        AttivoFlag12 = "SI"
        ' A 40 by 30 picture is used, so its size shows that the loaded image is this one.
        Using b As New Drawing.Bitmap(40, 30)
            b.Save(Path.Combine(cartella, "gita.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Evento(Maschere.Paginiz.Button52, "Click")
        Maschere.CaricaLoghi.TextBox1.Text = Path.Combine(cartella, "gita.jpg")
        Evento(Maschere.CaricaLoghi.Immag_EVE, "Click")
        ' The image is cleared first, so only Legge_Icone reading the copied file can set it
        ' again.
        Maschere.Paginiz.EventoPross.Image = Nothing
        Maschere.Paginiz.Legge_Icone()
        Assert.Equal(New Drawing.Size(40, 30), Maschere.Paginiz.EventoPross.Image.Size)
    End Sub

    <Fact>
    Public Sub GuidaLettereInviateEGuidaContabilita()
        Dim cartella = TestEnv.Avvia()
        ' AttivoFlag1 and AttivoFlag13 are the permissions these two help buttons are tested with.
        AttivoFlag1 = "SI" : AttivoFlag13 = "SI"
        ' indirizzo is the folder where LETTINV.txt is looked for.
        indirizzo = cartella
        Evento(Maschere.Paginiz.Button37, "Click")
        ' Before the file exists, the button only reports "non esiste".
        Evento(Maschere.Paginiz.Button3, "Click")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("non esiste"))
        IO.File.WriteAllText(Path.Combine(cartella, "LETTINV.txt"), "riga1" & vbLf & "riga2")
        Evento(Maschere.Paginiz.Button3, "Click")
        Assert.True(Maschere.MANUALE.Visible)
        ' The file was written with bare LF, but the help box shows Environment.NewLine between
        ' the lines.
        Assert.Equal("riga1" & Environment.NewLine & "riga2", Maschere.MANUALE.TextBox1.Text)
        ' Command72 on Scadenzario replaces the help text with the Contabilità resource.
        Evento(Maschere.Scadenzario.Command72, "Click")
        Assert.Equal(Global.ELSAVO.My.Resources.Contabilità, Maschere.MANUALE.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub OgniVoceRifiutaLOperatoreSenzaPermesso()
        TestEnv.Avvia()
        ' All five flags are blanked so each of the five buttons below is refused.
        AttivoFlag2 = "" : AttivoFlag4 = "" : AttivoFlag8 = "" : AttivoFlag10 = "" : AttivoFlag12 = ""
        With Maschere.Paginiz
            For Each voce As Control In { .Scadensario, .GestProtocollo, .Button65, .Button52, .DescrizMovim}
                Evento(voce, "Click")
            Next
        End With
        ' Exactly five refusals are expected, one per button.
        Assert.Equal(5, TestEnv.Messaggi.Where(Function(m) m.Contains("NON autorizzato")).Count)
        ' Or, not OrElse, so every form's Visible is read; the assertion holds only if none is
        ' visible.
        Assert.False(Maschere.Scadenzario.Visible Or Maschere.Protocollo.Visible Or Maschere.NuovoOper.Visible Or Maschere.CaricaLoghi.Visible Or Maschere.InsNote.Visible)
    End Sub

    ' The supplier's town typed in TextBox4 is completed by the town lookup.
    <Fact>
    Public Sub CittaDelFornitoreCompletata()
        TestEnv.Avvia()
        AttivoFlag2 = "SI"
        Evento(Maschere.Paginiz.Scadensario)
        Dim f = Maschere.Fornitori
        Evento(Maschere.Scadenzario.Command7)
        Evento(f.Nuovo)
        f.TextBox4.Text = "savona"
        Evento(f.TextBox4, "Validated")
        ' Worked example: "savona" becomes postcode, upper-case town and province, "17100 - SAVONA
        ' - SV".
        Assert.Equal("17100 - SAVONA - SV", f.TextBox4.Text)
    End Sub
End Class
