''' <summary>
''' The members and cards jobs (member register, tax code, card renewal, card lists, affiliation blocks,
''' enrolments, data folder) run from Paginiz through the program's own handlers on a new data folder.
''' </summary>
Public Class MembersTests

    ' A new folder and an operator allowed to manage members, cards and affiliation blocks.
    Private Shared Sub Avvia()
        TestEnv.Avvia()
        AttivoFlag6 = "SI" : AttivoFlag10 = "SI" : AttivoFlag13 = "SI"
    End Sub

    ' Enters a member in the register: "INSERIMENTO / MODIFICA SOCI", Nuovo, name, Salva.
    Private Shared Function NuovoSocio(nome As String) As InsNomi
        If Not Maschere.InsNomi.Visible Then Evento(Maschere.Paginiz.Button1, "Click")
        Dim i = Maschere.InsNomi
        Evento(i.NuovoIns, "Click")
        i.TextBox1.Text = nome
        Evento(i.TextBox1, "Validated")
        i.TextBox4.Text = "ROMA"
        Evento(i.SalvaCli, "Click")
        Return i
    End Function

    <Fact>
    Public Sub SocioSalvatoERitrovato()
        Avvia()
        Dim i = NuovoSocio("ROSSI MARIO")
        Assert.Equal({"0001|ROSSI MARIO|ROMA"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT CodiceSocio || '|' || NomeSocio || '|' || CittaSocio FROM Soci"))
        Evento(i.NuovoIns, "Click")
        Assert.Equal("0002", i.TextBox10.Text)
        i.TextBox1.Text = "ROSSI"
        Evento(i.Button3, "Click")
        Assert.Equal({"ROSSI MARIO", "0001", "modifica"}, {i.TextBox1.Text, i.TextBox10.Text, i.Label36.Text})
        ' A member whose birthday is still to come this year is not yet a year older.
        TestEnv.InserisciSocio(3, "VERDI LUCA", Now.AddDays(1).AddYears(-64).ToString("dd/MM/yyyy"))
        Evento(i.NuovoIns, "Click")
        i.TextBox1.Text = "VERDI"
        Evento(i.Button3, "Click")
        Assert.Equal("63", i.TextBox21.Text)
    End Sub

    <Fact>
    Public Sub NominativoVuotoORipetutoRifiutato()
        Avvia()
        Dim i = NuovoSocio("")
        Assert.Empty(TestEnv.Leggi("DatiSoci.mdb", "SELECT NomeSocio FROM Soci"))
        NuovoSocio("ROSSI MARIO")
        Evento(i.NuovoIns, "Click")
        i.TextBox1.Text = "Rossi Mario"
        Evento(i.TextBox1, "Validated")
        Assert.Contains("NOMINATIVO GIA' INSERITO ", TestEnv.Messaggi)
        Assert.Equal("", i.TextBox1.Text)
        Assert.False(i.SalvaCli.Enabled)
    End Sub

    <Fact>
    Public Sub CodiceFiscaleCalcolatoEPortatoNelRegistro()
        Avvia()
        Evento(Maschere.Paginiz.Button1, "Click")
        Dim i = Maschere.InsNomi
        i.TextBox1.Text = "BIANCHI FRANCESCO"
        Evento(i.Button1, "Click")
        Dim c = Maschere.CODFIS
        Assert.Equal({"BIANCHI", "FRANCESCO"}, {c.TxtCognome.Text, c.TxtNome.Text})
        c.TxtDT.Text = "01/01/1960"
        c.ComboBox1.SelectedItem = "Milano"
        Evento(c.CmdCalcola, "Click")
        ' FRANCESCO has four consonants or more: the 1st, 3rd and 4th (F, N, C) are taken.
        Assert.Equal("BNCFNC60A01F205G", c.TxtCF.Text)
        Evento(c.Command1, "Click")
        Assert.Equal({"BNCFNC60A01F205G", "01/01/1960", "MILANO", "MI"}, {i.TextBox7.Text, i.TextBox13.Text, i.TextBox15.Text, i.TextBox16.Text})
    End Sub

    <Fact>
    Public Sub CostoTesseraDelNuovoSocio()
        Avvia()
        Blocco()
        ' The renewal left on a member who booked: its "Prenotazione" box stays ticked there.
        InserisciSocio(1, "VERDI LUCA")
        TestEnv.Scrivi("DatiSoci.mdb", "UPDATE Tessere SET TesseraAff = 'PROPOSTA'")
        Evento(Maschere.Paginiz.RinnovoTess)
        Maschere.Tesserament.ListBox1.SelectedItem = "VERDI LUCA"
        Evento(Maschere.Tesserament.USCITA)
        Evento(Maschere.Paginiz.Button1, "Click")
        Dim i = Maschere.InsNomi
        Evento(i.NuovoIns, "Click")
        i.TextBox22.Text = "101"
        Evento(i.TextBox22, "Validated")
        Assert.Equal({"10,00", "20,00", "30"}, {i.Label31.Text, i.Label23.Text, i.TextBox17.Text})
        ' Saved, the member has the card and its fees in the cash book as a renewal writes them.
        i.TextBox1.Text = "ROSSI MARIO"
        Evento(i.SalvaCli, "Click")
        Assert.Equal({"0002|" & Now.Year & "|101"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT CodiceTesSocio || '|' || AnnoTessera || '|' || TesseraAff FROM tessere WHERE TesseraAff = '101'"))
        ' The new centre has no fee codes of its own: the card's is empty, a booking's TP01.
        Assert.Equal({"002||20,00", "003||10,00"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT CodiceGruppo || '|' || Movimento || '|' || ImportoMov FROM PrimaNota ORDER BY CodiceGruppo"))
    End Sub

    ' An unknown card number, the member booked instead: priced and booked as a renewal's booking,
    ' and the save (which validates the card box again) goes through.
    <Fact>
    Public Sub PrenotazioneDelNuovoSocio()
        Avvia()
        Blocco()
        Evento(Maschere.Paginiz.Button1, "Click")
        Dim i = Maschere.InsNomi
        Evento(i.NuovoIns, "Click")
        i.TextBox1.Text = "ROSSI MARIO"
        i.TextBox22.Text = "999"
        Risposte.Enqueue(DialogResult.No) : Risposte.Enqueue(DialogResult.Yes)
        Evento(i.TextBox22, "Validated")
        Evento(i.TextBox22, "Validated")
        Evento(i.SalvaCli, "Click")
        Assert.Equal({"0001|PROPOSTA"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT CodiceTesSocio || '|' || TesseraAff FROM tessere"))
        Assert.Equal({"002||20,00", "003|TP01|10,00"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT CodiceGruppo || '|' || Movimento || '|' || ImportoMov FROM PrimaNota ORDER BY CodiceGruppo"))
    End Sub

    ' The town search lists the members of the town, and only that.
    <Fact>
    Public Sub RicercaPerComune()
        Avvia()
        InserisciSocio(1, "ROSSI MARIO") : InserisciSocio(2, "VERDI LUCA")
        Evento(Maschere.Paginiz.Button1)
        Dim i = Maschere.InsNomi
        Evento(i.NuovoIns)
        i.TextBox4.Text = "SAV"
        Evento(i.Button3)
        Assert.Equal({"ROSSI MARIO", "VERDI LUCA"}, i.ListBox2.Items.Cast(Of String))
        Assert.DoesNotContain(" Devi riempier almeno un campo per la ricerca !!", TestEnv.Messaggi)
    End Sub

    ' A member saved without birth date and tax code is left out of the age and sex figures.
    <Fact>
    Public Sub StatisticaSenzaDataNeCodiceFiscale()
        Avvia()
        InserisciSocio(1, "ROSSI MARIO", "01/01/" & Now.Year - 76, tessera:=False)
        InserisciSocio(2, "VERDI LUCA", "01/01/" & Now.Year - 86, tessera:=False)
        NuovoSocio("BIANCHI ANNA")
        ' A member who died in 2001, the year alone in NomeCompagno, is counted among the early deaths.
        InserisciSocio(9, "NERI PIO", tessera:=False)
        TestEnv.Scrivi("DatiSoci.mdb", "UPDATE Soci SET SituazioneAnag = 'DECEDUTO', NomeCompagno = '2001' WHERE CodiceSocio = '0009'")
        ' A member with this year's card and no renewal date ("-") is counted without stopping the run.
        InserisciSocio(3, "GIALLI ANNA", "01/01/" & Now.Year - 81)
        AttivoFlag14 = "SI"
        Evento(Maschere.Paginiz.Statistiche)
        Dim s = Maschere.Statistic
        Assert.Equal({"5", "81", "3", "3", "1"}, {s.TextBox19.Text, s.TextBox38.Text, s.TextBox2.Text, s.TextBox36.Text, s.TextBox50.Text})
    End Sub

    <Fact>
    Public Sub BloccoAffiliazioneRegistrato()
        Avvia()
        Dim g = Blocco()
        Assert.Equal({Now.Year & "|1|101|150|50|10|30"}, TestEnv.Leggi("DatiCentro.mdb",
            "SELECT Anno_Tessera || '|' || Numero_Blocco || '|' || Numero_Inizio || '|' || Numero_Fine || '|' || Numero_Tessere || '|' || Costo_tessera || '|' || CostoTot_tessera FROM TessereAffiliazione"))
        Assert.Single(g.ListBox1.Items)
        ' A typed card cost keeps its cents.
        g.TextBox14.Text = "10,50" : Evento(g.TextBox14, "Validated")
        Assert.Equal("10,50", g.TextBox14.Text)
    End Sub

    <Fact>
    Public Sub TesseraRinnovataPerLAnno()
        Avvia()
        NuovoSocio("ROSSI MARIO")
        ' A card of another municipality before any block of the year: its zero cost confirmed, nothing to pay.
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        Assert.Equal("0,00", Rinnovo("ROSSI MARIO", "NO").Label11.Text)
        Blocco()
        Dim t = Rinnovo("ROSSI MARIO", "101")
        Assert.Equal({"20,00", "10,00", "30"}, {t.Label11.Text, t.Label21.Text, t.TextBox11.Text})
        t.CheckBox1.Checked = True
        Evento(t.SALVACLI, "Click")
        Assert.Equal({"0001|" & Now.Year & "|101|SI"}, TestEnv.Leggi("DatiSoci.mdb", "SELECT CodiceTesSocio || '|' || AnnoTessera || '|' || TesseraAff || '|' || AttPiscina FROM tessere"))
        Assert.Equal({"002|20,00", "003|10,00"}, TestEnv.Leggi("DatiCentro.mdb", "SELECT CodiceGruppo || '|' || ImportoMov FROM PrimaNota ORDER BY CodiceGruppo"))
        ' A phone stored as null reads as empty, by name and by card.
        TestEnv.Scrivi("DatiSoci.mdb", "UPDATE Soci SET TelefonoSocio = NULL, DataNascita = '01/01/1950'")
        t.ListBox1.SelectedItem = "ROSSI MARIO"
        Assert.Equal("Socio già tesserato per l'anno " & Now.Year, t.Label1.Text)
        ' With no birth date ("-") the card lookup shows no age (not the one before).
        TestEnv.Scrivi("DatiSoci.mdb", "UPDATE Soci SET DataNascita = '-'")
        t.TextBox15.Text = "101" : Evento(t.Button5, "Click")
        Assert.Equal({"ROSSI MARIO", "", ""}, {t.TextBox1.Text, t.TextBox10.Text, t.TextBox13.Text})
    End Sub

    ' "Tessera gratuita": no association fee, the total paid (and its words, on the receipt) is the card alone.
    <Fact>
    Public Sub TesseraGratuita()
        Avvia()
        NuovoSocio("ROSSI MARIO")
        Blocco()
        Dim t = Rinnovo("ROSSI MARIO", "101")
        Evento(t.CheckBox10)
        Assert.Equal({"0,00", "10", "dieci/00"}, {t.Label11.Text, t.TextBox11.Text, t.Label32.Text})
    End Sub

    <Fact>
    Public Sub AnnoSeguenteControllatoPerIlSocio()
        Avvia()
        NuovoSocio("ROSSI MARIO")
        Blocco()
        Dim t = Rinnovo("ROSSI MARIO", "101")
        Evento(t.SALVACLI, "Click")
        t.ListBox1.SelectedItem = "ROSSI MARIO"
        Evento(t.Button2, "Click")
        Assert.Equal({"tessera non rinnovata per l'anno " & Now.Year + 1, "", "True"}, {t.Label1.Text, t.TextBox15.Text, t.RegTess.Visible.ToString()})
        Evento(t.Button1, "Click")
        Assert.Equal({"Socio già tesserato per l'anno " & Now.Year, "101"}, {t.Label1.Text, t.TextBox15.Text})
        Evento(t.Button2, "Click")
        Assert.Equal("tessera non rinnovata per l'anno " & Now.Year + 1, t.Label1.Text)
    End Sub

    <Fact>
    Public Sub NumeroTesseraGiaAssegnatoRifiutato()
        Avvia()
        NuovoSocio("ROSSI MARIO")
        NuovoSocio("VERDI LUCA")
        Blocco()
        Evento(Rinnovo("ROSSI MARIO", "101").SALVACLI, "Click")
        Dim t = Rinnovo("VERDI LUCA", "101")
        Assert.Contains("ATTENZIONE !!! Tessera affigliazione già assegnata", TestEnv.Messaggi)
        Assert.Equal("", t.TextBox15.Text)
    End Sub

    <Fact>
    Public Sub BlocchiSenzaPermessoNonSiAprono()
        Avvia()
        AttivoFlag10 = "NO"
        Evento(Maschere.Paginiz.RinnovoTess, "Click")
        Evento(Maschere.Tesserament.Button6, "Click")
        Assert.False(Maschere.GestTessAff.Visible)
    End Sub

    ' Clearing the activities of a year with no cards stops at the empty list.
    <Fact>
    Public Sub AttivitaAzzerateSenzaTessere()
        Avvia()
        Evento(Maschere.Paginiz.RinnovoTess, "Click")
        Evento(Maschere.Tesserament.Button4, "Click")
        Assert.Empty(Maschere.ElencoTessere.ListBox1.Items)
        TestEnv.Risposte.Enqueue(DialogResult.Yes)
        Evento(Maschere.ElencoTessere.Button5, "Click")
    End Sub

    <Fact>
    Public Sub ElencoTessereRinnovateENon()
        Avvia()
        NuovoSocio("ROSSI MARIO")
        NuovoSocio("VERDI LUCA")
        Blocco()
        Evento(Rinnovo("ROSSI MARIO", "101").SALVACLI, "Click")
        Evento(Maschere.Tesserament.Button4, "Click")
        Dim el = Maschere.ElencoTessere
        Assert.Equal({"ROSSI MARIO (N) - 0001 - " & Now.Year & " - " & Now.Date & " - 101"}, el.ListBox1.Items.Cast(Of String))
        el.RadioButton7.Checked = True
        Evento(el.RadioButton7, "Click")
        Assert.Equal({"VERDI LUCA - 0002 - * Tessera ancora non Rinnovata *"}, el.ListBox1.Items.Cast(Of String))
        Assert.Equal("1", el.Label5.Text)
        ' The prints' TESSERA CENTRO column: VERDI's booking, and no card (not ROSSI's before him) among all members.
        TestEnv.Scrivi("DatiSoci.mdb", "INSERT INTO Tessere (CodiceTesSocio,DataRinnovoTes,AnnoTessera,TesseraAff,AttPiscina,AttPalestra,AttBallo,AttGinnastica,AttBalliGru,ComuneDive,NumAffDive) VALUES ('0002','" & Now.Date & "','" & Now.Year & "','PROPOSTA','NO','NO','NO','NO','NO','-','-')")
        TestEnv.Scrivi("DatiSoci.mdb", "UPDATE Soci SET DataNascita = '31/12/1950' WHERE CodiceSocio = '0001'")
        For Each b In {el.RadioButton19, el.RadioButton9}
            b.Checked = True
            Evento(b, "Click")
            Evento(el.Stampa, "Click")
        Next
        Dim verdi = Function(lista As String) Uscita(CartellaElab, "ELENCO SOCI CON TESSERE " & lista).Split(ChrW(10)).Single(Function(l) l.Contains("VERDI LUCA"))
        Assert.EndsWith(vbTab & "PROPOSTA", verdi("PROPOSTA"))
        Assert.EndsWith(vbTab, verdi("TUTTE"))
        ' ROSSI, born 31/12, is listed with the years completed.
        Dim rossi = Uscita(CartellaElab, "ELENCO SOCI CON TESSERE TUTTE").Split(ChrW(10)).Single(Function(l) l.Contains("ROSSI MARIO"))
        Assert.Equal(CStr(Now.Year - If(Now.ToString("ddMM") = "3112", 1950, 1951)), rossi.Split(ChrW(9))(8))
    End Sub

    <Fact>
    Public Sub IscrittiAllAttivitaConAttivitaDoppia()
        Avvia()
        NuovoSocio("ROSSI MARIO")
        Blocco()
        Dim t = Rinnovo("ROSSI MARIO", "101")
        t.CheckBox1.Checked = True : t.CheckBox5.Checked = True : t.CheckBox8.Checked = True
        Evento(t.SALVACLI, "Click")
        Dim stagione = Now.Year & "/" & (Now.Year + 1)
        TestEnv.Scrivi("DatiSoci.mdb", "INSERT INTO FregAttivita (TesseraSocio, AttivitaSocio, MeseAttivita, AnnoAttivita, ImportoCentro) VALUES ('0001', '1', '10', '" & stagione & "', '5')")
        TestEnv.Scrivi("DatiSoci.mdb", "INSERT INTO FregAttivita (TesseraSocio, AttivitaSocio, MeseAttivita, AnnoAttivita, ImportoCentro) VALUES ('0001', '4', '10', '" & stagione & "', '0')")
        Maschere.Frequenze.TextBox8.Text = stagione
        Evento(Maschere.Frequenze.ListaIscritti, "Click")
        Evento(Maschere.IscrittiAttiv, "Activated")
        Assert.Matches("^ROSSI MARIO +- 0001 - SI$", Assert.Single(Maschere.IscrittiAttiv.ListBox1.Items.Cast(Of String)))
        ' His gymnastics, the card's other activity, lists him too.
        Assert.Matches("^ROSSI MARIO +- 0001$", Assert.Single(Maschere.IscrittiAttiv.ListBox4.Items.Cast(Of String)))
    End Sub

    <Fact>
    Public Sub CartellaDatiCambiata()
        Avvia()
        Dim nuova = Path.Combine(Path.GetTempPath(), "elsavo-nuova-" & Guid.NewGuid().ToString("N"))
        Evento(Maschere.Paginiz.ScegliCartella, "Click")
        ' A new folder's name typed, the box left twice: the name is added once.
        Dim c = Maschere.CambiaIndirizzo
        c.TextBox2.Text = "X\" : c.TextBox3.Text = "NUOVA" : c.TextBox3.Modified = True
        Evento(c.TextBox3, "Validated") : Evento(c.TextBox3, "Validated")
        Assert.Equal("X\NUOVA", c.TextBox2.Text)
        ' Confirmed with no folder chosen: the message, and the data folder in use stays.
        Dim prima = percorso
        Maschere.CambiaIndirizzo.TextBox2.Text = ""
        Evento(Maschere.CambiaIndirizzo.Spunta, "Click")
        Assert.Equal(prima, percorso)
        Maschere.CambiaIndirizzo.TextBox2.Text = nuova
        Evento(Maschere.CambiaIndirizzo.Spunta, "Click")
        Assert.True(IO.File.Exists(Path.Combine(nuova, "archivio", "Dati", "DatiSoci.mdb")))
        Assert.Equal(nuova, percorso)
    End Sub
End Class
