''' <summary>
''' The print jobs run through the program's own code on a new data folder; what they print is read from the Excel
''' stand-in's outputs: the printed pages in Stampe\Stampati and the PDF/copy files the jobs name (line n = sheet row n).
''' </summary>
Public Class PrintingTests

    ' A new folder; the forms the tests fill without opening them start new too.
    Private Shared Sub Avvia()
        TestEnv.Avvia()
        With Maschere
            ' The forms are set to Nothing so the next access to each gets a new one, and values
            ' left by an earlier test cannot reach this one.
            .Resocont = Nothing : .ResocontBanc = Nothing : .ListaFreg = Nothing : .VisuScadenzario = Nothing : .Comun_Soci = Nothing
            .ListaIscrStra = Nothing : .InsGruppiSpesa = Nothing : .IscrittiAttiv = Nothing : .Tesserament = Nothing : .PrimNot = Nothing
        End With
    End Sub

    ' All the text of a page or file.
    Private Shared Function Testo(righe As String()) As String
        ' Joining with vbLf lets Contains find text anywhere on a page, across its rows.
        Return String.Join(vbLf, righe)
    End Function

    ' The pages printed so far, oldest first, each as its lines: line 0 names workbook and sheet, line n is row n.
    Private Shared Function Pagine() As List(Of String())
        Dim c = Path.Combine(percorso, "Stampe", "Stampati")
        ' Before the first print the folder does not exist, so an empty list is returned and
        ' Assert.Empty can be used.
        If Not Directory.Exists(c) Then Return New List(Of String())
        ' Files are ordered by name, which is taken to follow the order they were printed.
        Return Directory.GetFiles(c).OrderBy(Function(f) f).Select(Function(f) IO.File.ReadAllLines(f)).ToList()
    End Function

    <Fact>
    Public Sub ElencoSociVentitrePerPagina()
        Avvia()
        Dim p = Maschere.Paginiz
        For n = 1 To 25
            ' Member 2 has "-" as birth date and member 3 is born 31/12/1950; all the others are
            ' born 01/01/1950.
            InserisciSocio(n, "SOCIO " & n.ToString("00"), If(n = 2, "-", If(n = 3, "31/12/1950", "01/01/1950")))
            p.ListBox3.Items.Add(n.ToString("0000") & " - SOCIO " & n.ToString("00"))
        Next
        ' TextBox10 holds the count of the 25 list entries.
        p.TextBox10.Text = "25"
        Evento(p.Stampelen, "Click")
        Dim pag = Pagine()
        ' Worked numbers: 25 members at 23 per page give one full page and a second page with 2.
        Assert.Equal(2, pag.Count)
        Assert.StartsWith("0001" & vbTab & "SOCIO 01" & vbTab & "VIA ROMA 1" & vbTab & "SAVONA" & vbTab & "01/01/1950", pag(0)(7))
        ' No birth date, no age (not the row before's).
        Dim riga = pag(0)(8).Split(ChrW(9))
        ' Fields 1, 4 and 8 are name, birth date and age. With "-" as birth date the age is empty
        ' and is not carried over from member 1.
        Assert.Equal({"SOCIO 02", "-", ""}, {riga(1), riga(4), riga(8)})
        ' Born 31/12: the age in years completed.
        Assert.Equal(CStr(Now.Year - If(Now.ToString("ddMM") = "3112", 1950, 1951)), pag(0)(9).Split(ChrW(9))(8))
        Assert.StartsWith("0023" & vbTab & "SOCIO 23", pag(0)(29))
        Assert.Equal(30, pag(0).Length)
        Assert.StartsWith("0024" & vbTab & "SOCIO 24", pag(1)(7))
        Assert.StartsWith("0025" & vbTab & "SOCIO 25", pag(1)(8))
        ' On the second page, rows 7 and 8 hold the last two members, so the page has 9 lines.
        Assert.Equal(9, pag(1).Length)
        Assert.Contains("PAGINA N° 2", pag(1)(4))
        ' Without its template the list tells so and prints nothing.
        IO.File.Delete(Path.Combine(percorso, "Stampe", "ElencoSoci.xls"))
        Evento(p.Stampelen, "Click")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("ElencoSoci.xls"))
        Assert.Equal(2, Pagine().Count)
    End Sub

    <Fact>
    Public Sub ElencoVuotoNonStampa()
        Avvia()
        ' With no members and no list entries, the last message says the list is empty.
        Evento(Maschere.Paginiz.Stampelen, "Click")
        Assert.Contains("La lista è vuota", TestEnv.Messaggi.Last())
        Assert.Empty(Pagine())
    End Sub

    <Fact>
    Public Sub SchedaERicevutaDellaTessera()
        Avvia()
        AttivoFlag6 = "SI" : AttivoFlag10 = "SI" : AttivoFlag13 = "SI"
        ' The member is made without a card so that renewal issues card 101.
        InserisciSocio(1, "ROSSI MARIO", tessera:=False)
        Blocco()
        Dim t = Rinnovo("ROSSI MARIO", "101")
        Evento(t.SALVACLI, "Click")
        Dim pag = Pagine()
        Assert.Equal({"=== schedatesseramentoANCE.xls - Foglio1 === [LogoStampa.jpg] [affigliaz.jpg]", "=== Ricevuta.xls - Foglio1 === [logo.jpg] [logo.jpg]"}, pag.Select(Function(x) x(0)))
        Dim ricevuta = String.Join(vbLf, pag(1))
        ' The receipt shows the card as number/year, "101/" followed by the current year.
        Assert.Contains("DAL SOCIO : ROSSI MARIO -  Tessera n° 101/" & Now.Year, ricevuta)
        Assert.Contains("In lettere : trenta", ricevuta)
        ' The card list of the year as PDF (ElencoTessere, button PDF).
        Evento(t.Button4, "Click")
        Evento(Maschere.ElencoTessere.Button4, "Click")
        Assert.Contains("ROSSI MARIO", Uscita(CartellaElab, "ELENCO SOCI CON TESSERE"))
    End Sub

    <Fact>
    Public Sub LetteraDiCompleanno()
        Avvia()
        AttivoFlag1 = "SI" : AttivoFlag6 = "SI" : AttivoFlag13 = "SI"
        cap_Ce = "17100"
        ' The list shows the birthdays from 7 to 14 days ahead.
        InserisciSocio(1, "ROSSI MARIO", Now.Date.AddDays(7).ToString("dd/MM/") & "1950", tessera:=False)
        ' A birthday on a one-digit day, half a year away: padded to two digits, not listed.
        InserisciSocio(2, "BIANCHI ANNA", "05/" & Format((Now.Month + 5) Mod 12 + 1, "00") & "/1950", tessera:=False)
        ' No birth date (InsNomi saves it empty): skipped.
        InserisciSocio(3, "VERDI LUCA", "", tessera:=False)
        Evento(Maschere.Paginiz.Button38, "Click")
        ' Yes is queued for the question asked by Stampa.
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        Evento(Maschere.Paginiz.Stampa, "Click")
        Dim lettera = Testo(Pagine().Single())
        Assert.Contains("ROSSI MARIO", lettera)
        ' The greeting uses only the second word of the name, the first name.
        Assert.Contains("Gentile Sign. MARIO", lettera)
        Assert.Contains(" per i suoi  " & Now.Year - 1950 & "  anni che compie il " & Now.Date.AddDays(7).ToString("dd/MM"), lettera)
        Assert.Contains("rinnovare la tessera", lettera)
        ' Compleanni records only member 0001, the one whose letter was printed.
        Assert.Equal({"0001"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT NumeroSocioCom FROM Compleanni"))
    End Sub

    <Fact>
    Public Sub RistampaDiUnaLetteraInviata()
        Avvia()
        InserisciSocio(1, "ROSSI MARIO")
        ' Fields are separated by " | ": name, address, code, postcode, town, sending date and
        ' birth date.
        Maschere.Paginiz.ListBox1.Items.Add("ROSSI MARIO | VIA ROMA 1 | 0001 | 17100 | SAVONA | 01/02/" & Now.Year & " | 05/02/1950")
        Maschere.Paginiz.ListBox1.SelectedIndex = 0
        stampalettera()
        Assert.Contains("ROSSI MARIO", Testo(Pagine().Single()))
    End Sub

    <Fact>
    Public Sub CompensiSportivi()
        Avvia()
        Dim l = Maschere.ListaFreg
        ' Label39 is the amount and Label51 the course; TextBox1 and TextBox14 are the first and
        ' last month.
        l.Label39.Text = "150,00" : l.Label51.Text = "PISCINA" : l.TextBox1.Text = "OTTOBRE" : l.TextBox14.Text = "MAGGIO"
        l.TextBox13.Text = "90,00" : l.TextBox8.Text = "31/05/" & Now.Year
        ' Button3 prints the first page and Button2 the second; the test expects two pages in that
        ' order.
        Evento(l.Button3, "Click")
        Evento(l.Button2, "Click")
        Dim pag = Pagine()
        Assert.Equal(2, pag.Count)
        Assert.Contains("la somma di Euro 150,00, per corso", Testo(pag(0)))
        Assert.Contains("PISCINA", Testo(pag(0)))
        Assert.Contains("90,00", Testo(pag(1)))
    End Sub

    <Fact>
    Public Sub ResocontoDellaBanca()
        Avvia()
        Dim b = Maschere.ResocontBanc
        ' TextBox2 and TextBox3 are the period; TextBox4 is the starting balance, -100,00.
        b.TextBox1.Text = Now.Year : b.TextBox2.Text = "01/01/" & Now.Year : b.TextBox3.Text = "31/03/" & Now.Year : b.TextBox4.Text = "-100,00"
        ' Fields are separated by '*': date, description, amount, "-" and code.
        b.ListBox1.Items.Add("05/01/" & Now.Year & "*BONIFICO*250,00*-*C01")
        b.Label7.Text = "1"
        Evento(b.STAMPA, "Click")
        ' The PDF name carries the period end with dashes, "31-03-" and the year, from the
        ' "31/03/" typed in TextBox3.
        Dim pdf = Uscita(CartellaElab, "RESOCONTO BANCA PER L'ANNO " & Now.Year & " AL  31-03-" & Now.Year).Split(ChrW(10))
        Assert.Equal(vbTab & " Situazione iniziale " & vbTab & vbTab & "-100,00", pdf.First(Function(r) r.Contains("Situazione iniziale")).Substring(pdf.First(Function(r) r.Contains("Situazione iniziale")).IndexOf(vbTab)))
        ' The row expected is description, amount, an empty column, then the code.
        Assert.Contains(vbTab & "BONIFICO" & vbTab & "250,00" & vbTab & vbTab & "C01", pdf.First(Function(r) r.Contains("BONIFICO")))
    End Sub

    <Fact>
    Public Sub DettaglioMovimentiDiCassa()
        Avvia()
        Dim p = Maschere.PrimNot
        ' lineastampa is filled from index 1; TextBox19 below gives the count of lines, 2.
        lineastampa(1) = "02/01/" & Now.Year & "*0001*I001*A1E*10,00*QUOTA"
        lineastampa(2) = "03/01/" & Now.Year & "*0002*I002*A1E*20,00*QUOTA"
        p.TextBox19.Text = "2" : p.TextBox14.Text = Now.Year
        ' provenienza set to "CASSA" puts CASSA in the title and PDF name.
        provenienza = "CASSA"
        Evento(p.STAMPA, "Click")
        Dim pdf = Uscita(CartellaElab, " Dettaglio Movimenti  CASSA Anno gestione " & Now.Year).Split(ChrW(10))
        Assert.Equal({lineastampa(1), lineastampa(2)}, pdf.Skip(6).Take(2))
        ' The paper version starts from the first line too.
        stampacontiV()
        Assert.Equal(lineastampa(1), Pagine()(0)(6))
    End Sub

    <Fact>
    Public Sub FattureDelFornitore()
        Avvia()
        Dim v = Maschere.VisuScadenzario
        ' Fields are separated by '*'; field 1 is the document and field 6 the supplier.
        v.ListBox1.Items.Add("-*F1*10/01/" & Now.Year & "*100,00*-*-*ACME")
        v.ListBox1.Items.Add("-*F2*20/01/" & Now.Year & "*200,00*-*-*ACME")
        ' Count, total and supplier name are set directly.
        v.TextBox5.Text = "2" : v.TextBox2.Text = "300,00" : v.ComboBox1.Text = "ACME"
        Evento(v.Button2, "Click")
        Evento(v.Button1, "Click")
        Dim pag = Pagine()
        Assert.Equal(2, pag.Count)
        ' Row 26 of the first page is expected to hold entry 2, F2, with row 27 carrying the total
        ' 300,00 in column 4. F1 appears on the second page.
        Assert.StartsWith("2" & vbTab & "ACME" & vbTab & "F2", pag(0)(26))
        Assert.Equal("300,00", pag(0)(27).Split(ChrW(9))(4))
        Assert.Contains("F1", Testo(pag(1)))
    End Sub

    <Fact>
    Public Sub ComunicazioneAiSoci()
        Avvia()
        InserisciSocio(1, "ROSSI MARIO")
        Dim c = Maschere.Comun_Soci
        c.ListBox1.Items.Add("0001*ROSSI MARIO")
        ' TextBox11 is the count of recipients, TextBox10 the subject and TextBox15 the protocol
        ' number shown on row 14.
        c.TextBox11.Text = "1" : c.TextBox10.Text = "ASSEMBLEA" : c.TextBox15.Text = "007-26"
        ' A body of 40 lines: the letter has room for 20 (rows 27 to 46), then the date on row 47.
        c.TextBox1.Text = "Convocazione dei soci." & vbCrLf & String.Join(vbCrLf, Enumerable.Range(2, 39).Select(Function(n) "Riga " & n))
        c.CheckBox2.Checked = True
        Evento(c.Button1, "Click")
        ' With CheckBox2 ticked, Button1 prints no paper page.
        Assert.Empty(Pagine())
        c.CheckBox2.Checked = False
        Evento(c.Button1, "Click")
        Dim pagina = Pagine().Single(), lettera = Testo(pagina)
        Assert.Contains("OGGETTO: ASSEMBLEA", lettera)
        Assert.Contains("Prot. 007-26", pagina(14))
        Assert.Contains("Convocazione dei soci.", lettera)
        Assert.Contains("Riga 20", pagina(46))
        Assert.DoesNotContain("Riga 21", lettera)
        Assert.Contains(" li ", pagina(47))
        ' A copy named "subject-member name" is also written to CartellaElab.
        Assert.Contains("ROSSI MARIO", Uscita(CartellaElab, "ASSEMBLEA-ROSSI MARIO"))
    End Sub

    <Fact>
    Public Sub ElencoPartecipantiEvento()
        Avvia()
        Dim l = Maschere.ListaIscrStra
        ' Fields are separated by " - ", starting with name and code.
        l.ListBox1.Items.Add("ROSSI MARIO - 0001 - 0001 - 10/12/" & Now.Year & " - - 019123 - 76 - - - ")
        l.Label3.Text = "1"
        l.RadioButton4.Checked = True
        ' Qualified with the module, because VB ignores case and a bare evento would mean the
        ' Evento helper.
        ModuloVariabili.evento = "GITA"
        provenienza = ""
        Evento(l.Button1)
        ' The printed copy is saved as ElencoSTRA-<event> in CartellaElab.
        Assert.Contains("ROSSI MARIO", Uscita(CartellaElab, "ElencoSTRA-GITA"))
    End Sub

    <Fact>
    Public Sub GruppiDiSpesa()
        Avvia()
        Dim g = Maschere.InsGruppiSpesa
        g.ListBox1.Items.Add("001-GESTIONE CENTRO")
        ' TextBox3 holds the count of list entries.
        g.TextBox3.Text = "1"
        Evento(g.STAMPA, "Click")
        Assert.Contains("GESTIONE CENTRO", Testo(Pagine().Single()))
    End Sub

    <Fact>
    Public Sub IscrittiAllAttivitaPerMese()
        Avvia()
        InserisciSocio(1, "ROSSI MARIO")
        Dim i = Maschere.IscrittiAttiv
        i.Label10.Text = "Soci N° 1 Contr. N° 1"
        i.ListBox5.Items.Add("ROSSI MARIO - 0001 - SI")
        ' RadioButton1 picks the monthly layout, whose header lists the months.
        i.RadioButton1.Checked = True : i.CheckBox5.Checked = True
        Evento(i.STAMPA, "Click")
        Dim elenco = Testo(Pagine().Single())
        Assert.Contains(" BALLI GRUPPO ", elenco)
        Assert.Contains(vbTab & "MARZO" & vbTab & "APRILE" & vbTab & "MAGGIO", elenco)
        Assert.Contains("ROSSI MARIO", elenco)
        ' The address layout looks the member up by the code in the list.
        i.RadioButton3.Checked = True
        Evento(i.STAMPA, "Click")
        ' The last page is the one printed by the second press.
        Assert.Contains("0001" & vbTab & "ROSSI MARIO" & vbTab & "VIA ROMA 1" & vbTab & "SAVONA", Testo(Pagine().Last()))
    End Sub

    <Fact>
    Public Sub RicevuteDellaPrenotazioneEDellaRevoca()
        Avvia()
        AttivoFlag6 = "SI"
        InserisciSocio(1, "ROSSI MARIO")
        Dim c = Gita()
        Prenota(c, "ROSSI")
        ' The booking receipt's PDF is named after the member and code and shows the 50,00 paid.
        Assert.Contains("50,00", Uscita(CartellaElab, " Ricevuta ROSSI MARIO - 0001"))
        ' The booking revoked with a 10 % penalty: the refund receipt.
        RevocaConPenale(c)
        ' Worked numbers: a 10 % penalty on 50,00 is 5,00, so the refund is 45,00.
        Assert.Contains("45,00", Uscita(CartellaElab, " Rimborso per Revoca ROSSI MARIO"))
        ' Both the booking and the refund are printed on Ricevuta.xls, one page each.
        Assert.Equal({"=== Ricevuta.xls - Foglio1 === [logo.jpg] [logo.jpg]"}, Pagine().Select(Function(x) x(0)).Distinct())
        Assert.Equal(2, Pagine().Count)
    End Sub

    <Fact>
    Public Sub RicevutaDellaPrimaNota()
        Avvia()
        Dim p = Maschere.PrimNot
        p.ComboBox3.Text = "ROSSI MARIO" : p.TextBox20.Text = "0001" : p.TextBox13.Text = "20,00" : p.TextBox10.Text = "QUOTA GITA"
        p.Label19.Text = "I001" : p.TextBox16.Text = "GITA" : p.TextBox14.Text = Now.Year : p.TextBox8.Text = "10/01/" & Now.Year
        provenienza = ""
        ' Stampa_RicRimb reads the fields straight from PrimNot and writes both a PDF and one
        ' paper page.
        Stampa_RicRimb()
        Dim pdf = Uscita(CartellaElab, " Ricevuta - ROSSI MARIO - I001")
        Assert.Contains("Io Sottoscritto/a  ROSSI MARIO  -  tessera n° : 0001", pdf)
        Assert.Contains("la somma di € 20,00", pdf)
        Assert.Contains("la somma di € 20,00", Testo(Pagine().Single()))
    End Sub

    <Fact>
    Public Sub ResocontoPerGruppiConGruppoSconosciuto()
        Avvia()
        Dim r = Maschere.Resocont
        For n = 1 To 5
            r.ListBox1.Items.Add("")
        Next
        ' The group row follows five empty entries; Label3 gives the count of all six.
        r.ListBox1.Items.Add(" |GRUPPO ASSENTE|1,00|2,00|3,00|4,00|5,00|6,00|21,00")
        r.Label3.Text = "6" : r.TextBox2.Text = Now.Year : r.Label7.Text = "GRUPPI"
        ' Clicking RadioButton5 writes the group report to Cartelpdf as resocontoGruppi plus the
        ' year.
        Evento(r.RadioButton5, "Click")
        Dim pdf = Uscita(Cartelpdf, "resocontoGruppi" & Now.Year & ".pdf")
        ' Worked example: "1,00" is right-aligned in nine characters, five spaces then the amount.
        Assert.Contains(vbTab & "GRUPPO ASSENTE" & vbTab & "     1,00", pdf)
    End Sub

    <Fact>
    Public Sub QuoteDelMeseDellAttivita()
        Avvia()
        Dim l = Maschere.ListaFreg
        l.ListBox1.Items.Add("ROSSI MARIO|5,00|-|30,00||||||||")
        l.Label2.Text = "1"
        Evento(l.Button1, "Click")
        ' Backslashes become "/" so the folder is found where paths use "/".
        Dim pdf = Directory.GetFiles(CartellaElab.Replace("\", "/"), "*.pdf").Single()
        Assert.Contains("ROSSI MARIO", IO.File.ReadAllText(pdf))
        ' Without its template the print tells so.
        IO.File.Delete(Path.Combine(percorso, "Stampe", "ElencoSoci.xls"))
        Evento(l.Button1, "Click")
        Assert.Contains(TestEnv.Messaggi, Function(m) m.Contains("ElencoSoci.xls"))
    End Sub

    <Fact>
    Public Sub TesseraDiAffiliazione()
        Avvia()
        Dim t = Maschere.Tesserament
        t.TextBox1.Text = "ROSSI MARIO" : t.TextBox7.Text = "0001" : t.TextBox8.Text = "10/01/" & Now.Year : t.TextBox15.Text = "101"
        ' The printed card is expected to show the name's words ROSSI and MARIO and the card
        ' number 101.
        StampaTesseraAff()
        Dim tessera = Testo(Pagine().Single())
        Assert.Contains("MARIO", tessera)
        Assert.Contains("ROSSI", tessera)
        Assert.Contains("101", tessera)
    End Sub

    <Fact>
    Public Sub ModelloMancanteNessunaStampa()
        Avvia()
        ' GruppoMovimenti.xls is the template this print needs; without it no page is printed.
        IO.File.Delete(Path.Combine(percorso, "Stampe", "GruppoMovimenti.xls"))
        Maschere.InsGruppiSpesa.ListBox1.Items.Add("001-GESTIONE CENTRO")
        Maschere.InsGruppiSpesa.TextBox3.Text = "1"
        Evento(Maschere.InsGruppiSpesa.STAMPA, "Click")
        Assert.Empty(Pagine())
    End Sub

    <Fact>
    Public Sub ResocontoConISaldiDelPeriodo()
        Avvia()
        Dim r = Maschere.Resocont
        r.Label3.Text = "1"
        ' The five balances go to rows 40 to 44 in this order: previous, period, surplus, cash,
        ' bank.
        r.TextBox12.Text = "12,00" : r.TextBox13.Text = "13,00" : r.TextBox1.Text = "1,00" : r.TextBox10.Text = "10,00" : r.TextBox11.Text = "11,00"
        Evento(r.RadioButton6, "Click")
        Dim pag = Pagine().Single()
        Dim saldi = {"SALDO PRECEDENTE       €. 12,00", "SALDO PERIODO          €. 13,00", "AVANZO/DISAVANZO       €. 1,00", "LIGUIDITA' CASSA       €. 10,00", "DISPONIBILITA' C.C.    €. 11,00"}
        Assert.Equal(saldi, pag.Skip(40).Take(5).Select(Function(l) l.Trim()))
        ' A body that passes row 40 keeps its rows: the balances go to a page of their own.
        Directory.Delete(Path.Combine(percorso, "Stampe", "Stampati"), True)
        r.ListBox1.Items.AddRange({"", "", ""})
        r.ListBox1.Items.AddRange(Enumerable.Range(1, 35).Select(Function(n) "RIGA " & n & " * 1,00 * 0,00").ToArray())
        ' Worked numbers: three blanks plus 35 rows make 38 list entries. The body passes row 40,
        ' so the balances go to a second page.
        r.Label3.Text = "39"
        Evento(r.RadioButton6, "Click")
        Assert.Equal(2, Pagine().Count)
        Assert.Contains(Pagine()(0), Function(l) l.Contains("RIGA 35"))
        Assert.Equal(saldi, Pagine()(1).Skip(40).Take(5).Select(Function(l) l.Trim()))
    End Sub

End Class
