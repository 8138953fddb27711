' Moves member, card and cash-entry data between module-level variables, the OleDb connections
' Connessione and ConnessioneS, and the Statistic, InsNomi and CODFIS forms. Readers fill shared
' variables such as numcli and nomecli from a query. Writers build their positional ? parameters
' from those same variables, so a caller must set or load them before an insert or update. Every
' routine here that runs SQL, except ModificaSociD, closes its connection before opening it and
' closes it again afterwards. PulisciVariabiliSoci blanks the member variables between uses, and
' TABELLA_STATIST only copies counters already held in memory onto the statistics form.
Imports System.Data.OleDb
Partial Module DataBase
    ''' <summary>
    ''' Runs no query: it reads module counters and form boxes and writes text boxes and labels on
    ''' Statistic, deriving the average age, the remainder and the four percentages on the way.
    ''' </summary>
    Public Sub TABELLA_STATIST()
        Statistic.TextBox19.Text = soci
        ' The ages are summed over the members counted by age (Totiscr). Val gives a Double, so 0
        ' yields NaN here instead of an exception. For example, etatotale 3450 and Totiscr 47 give
        ' 73.4, which Int truncates to 73.
        Statistic.TextBox38.Text = Int(Val(etatotale) / Val(Totiscr))
        ' Groups 1 to 5 are the years; index 0 holds the deaths with no year, or one outside the
        ' five, which no column shows. The enrolment arrays further down use indexes 1 to 4.
        Statistic.TextBox56.Text = Val(DeceN(0)) + Val(DeceN(1)) + Val(DeceN(2)) + Val(DeceN(3)) + Val(DeceN(4)) + Val(DeceN(5))
        ' Reads back TextBox19 and TextBox56, which are written just above, so those two
        ' assignments must stay before this one; TextBox50 is not set in this routine and holds
        ' whatever the form already showed. For example, 120 in TextBox19, 15 in TextBox50 and 5
        ' deaths leave 100.
        Statistic.TextBox57.Text = Val(Statistic.TextBox19.Text) - Val(Statistic.TextBox50.Text) - Val(Statistic.TextBox56.Text)

        ' Each block of six boxes fills one year group, indexes 1 to 5 in order; within each array
        ' the box number rises by one per group, e.g. NuTe goes to TextBox14 through TextBox18.
        Statistic.TextBox14.Text = NuTe(1)
        Statistic.TextBox20.Text = nuis(1)
        Statistic.TextBox25.Text = soc(1)
        Statistic.TextBox39.Text = SocNC(1)
        Statistic.TextBox45.Text = Deced(1)
        Statistic.TextBox51.Text = DeceN(1)
        Statistic.TextBox15.Text = NuTe(2)
        Statistic.TextBox21.Text = nuis(2)
        Statistic.TextBox26.Text = soc(2)
        Statistic.TextBox40.Text = SocNC(2)
        Statistic.TextBox46.Text = Deced(2)
        Statistic.TextBox52.Text = DeceN(2)
        Statistic.TextBox16.Text = NuTe(3)
        Statistic.TextBox22.Text = nuis(3)
        Statistic.TextBox27.Text = soc(3)
        Statistic.TextBox41.Text = SocNC(3)
        Statistic.TextBox47.Text = Deced(3)
        Statistic.TextBox53.Text = DeceN(3)
        Statistic.TextBox17.Text = NuTe(4)
        Statistic.TextBox23.Text = nuis(4)
        Statistic.TextBox28.Text = soc(4)
        Statistic.TextBox42.Text = SocNC(4)
        Statistic.TextBox48.Text = Deced(4)
        Statistic.TextBox54.Text = DeceN(4)
        Statistic.TextBox18.Text = NuTe(5)
        Statistic.TextBox24.Text = nuis(5)
        Statistic.TextBox29.Text = soc(5)
        Statistic.TextBox43.Text = SocNC(5)
        Statistic.TextBox49.Text = Deced(5)
        Statistic.TextBox55.Text = DeceN(5)

        ' Iscri, Uom and Don have groups 1 to 4 only, and their totals go to TextBox2, TextBox36
        ' and TextBox37 below.
        Statistic.TextBox1.Text = Iscri(1)
        Statistic.TextBox6.Text = Uom(1)
        Statistic.TextBox10.Text = Don(1)

        Statistic.TextBox3.Text = Iscri(2)
        Statistic.TextBox7.Text = Uom(2)
        Statistic.TextBox11.Text = Don(2)

        Statistic.TextBox4.Text = Iscri(3)
        Statistic.TextBox8.Text = Uom(3)
        Statistic.TextBox12.Text = Don(3)

        Statistic.TextBox5.Text = Iscri(4)
        Statistic.TextBox9.Text = Uom(4)
        Statistic.TextBox13.Text = Don(4)

        Statistic.TextBox2.Text = Totiscr
        Statistic.TextBox36.Text = TotUom
        Statistic.TextBox37.Text = TotDon

        ' The / operator always divides in floating point, so 12 of a Totiscr of 48 gives 25,
        ' shown as "25.00 %" with two decimals and the current culture's separators.
        cifra = (Iscri(1) / Totiscr) * 100
        Statistic.Label39.Text = Format(cifra, "##,##0.00") & " %"

        cifra = (Iscri(2) / Totiscr) * 100
        Statistic.Label40.Text = Format(cifra, "##,##0.00") & " %"

        cifra = (Iscri(3) / Totiscr) * 100
        Statistic.Label41.Text = Format(cifra, "##,##0.00") & " %"

        cifra = (Iscri(4) / Totiscr) * 100
        Statistic.Label42.Text = Format(cifra, "##,##0.00") & " %"

    End Sub
    Public Sub ModificaSociD()
        Dim Cmd As OleDbCommand
        ' numcli is both the new code and the key, so only the card year and renewal date change.
        ' It runs on the ConnessioneS that controlladate holds open, whose reading then goes on.
        Cmd = New OleDbCommand("UPDATE Soci SET Soci.CodiceSocio = ?, Soci.annotessera= ?, Soci.DataRinnovo= ? WHERE Soci.CodiceSocio= ?")
        ' OleDb binds ? placeholders by position, not by name, so values must be added in the
        ' order they appear in the SQL; If(x, "") sends an empty string when the variable is
        ' Nothing.
        Cmd.Parameters.AddWithValue("?", If(numcli, ""))
        Cmd.Parameters.AddWithValue("?", If(Annotess, ""))
        Cmd.Parameters.AddWithValue("?", If(datrinnovo, ""))
        Cmd.Parameters.AddWithValue("?", If(numcli, ""))
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Deletes each PrimaNota movement whose number is listed in NumeroDaCanc from index 1 up, one
    ''' DELETE per number on Connessione.
    ''' </summary>
    Sub CancellaRecord()
        'si inizia la cancellazione
        kj = 1
        ' Closing first makes the Open inside the loop valid whether or not Connessione was left
        ' open: Close on a closed connection does nothing, while Open on an open one throws.
        Connessione.Close()
A0:
        NumRec = NumeroDaCanc(kj).ToString
        Dim Cmd As OleDbCommand = New OleDbCommand("DELETE * From PrimaNota Where PrimaNota.NumeroMov= ?")
        Cmd.Parameters.AddWithValue("?", "" & NumRec)
        Connessione.Open()
        Cmd.Connection = Connessione
        Cmd.ExecuteNonQuery()
        Connessione.Close()
        ' The test follows the body, so NumeroDaCanc(1) is processed before kz is checked at all.
        kj = kj + 1
        ' Repeats for every number cercamovimentogiorno stored, NumeroDaCanc(1) to (kz - 1).
        If kj < kz Then GoTo A0

    End Sub


    ''' <summary>
    ''' Loads the Soci row whose NomeSocio equals nome into the shared member variables. Each
    ''' matching row overwrites the previous one, so with duplicate names the last row the reader
    ''' returns wins, and with no match every variable keeps its earlier value.
    ''' </summary>
    Public Sub trovailnomesocio()
        ConnessioneS.Close()
        Dim Cmd As OleDbCommand = New OleDbCommand("SELECT * From soci Where soci.NomeSocio= ?")
        Cmd.Parameters.AddWithValue("?", If(nome, ""))
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        rst = Cmd.ExecuteReader
        Do While rst.Read
            numcli = rst.Item("CodiceSocio")
            nomecli = rst.Item("NomeSocio")
            viacli = rst.Item("ViaSocio")
            capcli = rst.Item("CapSocio")
            cittacli = rst.Item("CittaSocio")
            telecli = rst.Item("TelefonoSocio")
            provcli = rst.Item("ProvinciaSocio")
            CodFisCli = rst.Item("CodFisSocio")
            Emailcli = rst.Item("EmailSocio")
            Annotess = rst.Item("annotessera")
            datrinnovo = rst.Item("DataRinnovo")
            StatoAnag = rst.Item("SituazioneAnag")
            datnasccli = rst.Item("DataNascita")
            ' Piscina, Palestra and Ballo go to AttivPis, AttivPal and AttivBal, which
            ' PulisciVariabiliSoci does not reset and neither RegistraSoci nor ModificaSoci sends.
            AttivPis = rst.Item("Piscina")
            AttivPal = rst.Item("Palestra")
            AttivBal = rst.Item("Ballo")
            datrinnovo = rst.Item("DataRinnovo")
            cittanasc = rst.Item("CittaNascita")
            ProvNasc = rst.Item("ProvinciaNascita")
            StatoAnag = rst.Item("SituazioneAnag")
            CompagnoSoc = rst.Item("NomeCompagno")
        Loop
        ConnessioneS.Close()

    End Sub

    ''' <summary>
    ''' Counts the Soci rows into Ns and keeps the CodiceSocio of the last row read in numcli. With
    ''' no ORDER BY, that row is whichever the reader returns last.
    ''' </summary>
    Public Sub LeggeSoci()
        ConnessioneS.Close()

        Ns = 0
        Dim Cmd As OleDbCommand
        Dim myStringVar As Object
        myStringVar = ""

        ConnessioneS.Close()
        Cmd = New OleDbCommand("SELECT * From Soci")
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        rst = Cmd.ExecuteReader
        Do While rst.Read
            numcli = rst.Item("CodiceSocio")
            Ns = Ns + 1
        Loop
        ConnessioneS.Close()
        ' These must run before PulisciVariabiliSoci, which blanks numcli. With an empty table the
        ' loop never runs, so TextBox25 shows 0 and TextBox8 shows numcli as it was on entry.
        InsNomi.TextBox8.Text = numcli
        InsNomi.TextBox25.Text = Ns
        PulisciVariabiliSoci()
    End Sub

    ''' <summary>
    ''' Blanks every member variable that RegistraSoci and ModificaSoci send, so the next record
    ''' starts empty; trovailnomesocio refills most of them.
    ''' </summary>
    Public Sub PulisciVariabiliSoci()
        numcli = ""
        nomecli = ""
        viacli = ""
        capcli = ""
        cittacli = ""
        telecli = ""
        provcli = ""
        CodFisCli = ""
        Emailcli = ""
        Annotess = ""
        datnasccli = ""
        Pensione = ""
        Lavoro = ""
        Note = ""
        datrinnovo = ""
        cittanasc = ""
        ProvNasc = ""
        StatoAnag = ""
        CompagnoSoc = ""

    End Sub
    ''' <summary>
    ''' Appends each Comuni value of CittaIt to CODFIS.ComboBox1. The list is not cleared first, so
    ''' a second call adds every name again.
    ''' </summary>
    Public Sub Leggi_ComuniIT()
        Connessione.Close()
        Dim Cmd As OleDbCommand = New OleDbCommand("SELECT * From CittaIt")
        Connessione.Open()
        Cmd.Connection = Connessione
        rst = Cmd.ExecuteReader
        Do While rst.Read
            nomecit = rst.Item("Comuni")
            CODFIS.ComboBox1.Items.Add(nomecit)
        Loop
        Connessione.Close()
    End Sub
    ''' <summary>
    ''' Removes every NonSoci row whose NomeNSocio equals nome, so two entries with the same name
    ''' both go.
    ''' </summary>
    Public Sub cancellaNonSocio()
        ConnessioneS.Close()
        Dim Cmd As OleDbCommand = New OleDbCommand("DELETE * From NonSoci Where NonSoci.NomeNSocio= ?")
        Cmd.Parameters.AddWithValue("?", If(nome, ""))
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    ''' <summary>
    ''' Inserts one tessere row from CodSoc, DataRinn, annotessera and the other card variables; the
    ''' eleven parameters follow the column list one to one.
    ''' </summary>
    Public Sub RegistraTessere()
        'qui inserisce una TESSERA
        ConnessioneS.Close()
        Dim Cmd As OleDbCommand
        Cmd = New OleDbCommand("INSERT INTO tessere (CodiceTesSocio , DataRinnovoTes, AnnoTessera, TesseraAff, AttPiscina, AttPalestra, AttBallo,AttGinnastica,AttBalliGru,ComuneDive,NumAffDive) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);")
        Cmd.Parameters.AddWithValue("?", If(CodSoc, ""))
        Cmd.Parameters.AddWithValue("?", If(DataRinn, ""))
        Cmd.Parameters.AddWithValue("?", If(annotessera, ""))
        Cmd.Parameters.AddWithValue("?", If(NumTessAff, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivPisc, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivPale, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivBallo, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivGinn, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivBGrup, ""))
        Cmd.Parameters.AddWithValue("?", If(ComunDive, ""))
        Cmd.Parameters.AddWithValue("?", If(NAffDive, ""))
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    Public Sub ModificaTessere()
        ConnessioneS.Close()
        Dim Cmd As OleDbCommand
        ' The last two parameters repeat CodSoc and annotessera for the WHERE. Because the SET
        ' writes those same two values back, only the other nine columns change. A row is found
        ' only when both the member code and the card year match, and when none matches nothing is
        ' updated and no error is raised.
        Cmd = New OleDbCommand("UPDATE tessere SET tessere.CodiceTesSocio= ? , tessere.DataRinnovoTes= ?, tessere.AnnoTessera= ?, tessere.TesseraAff= ?, tessere.AttPiscina= ?, tessere.AttPalestra= ?, tessere.AttBallo= ?, tessere.AttGinnastica= ?, tessere.AttBalliGru= ?, tessere.ComuneDive= ?, tessere.NumAffDive= ? WHERE tessere.CodiceTesSocio= ? and tessere.AnnoTessera= ?")
        Cmd.Parameters.AddWithValue("?", If(CodSoc, ""))
        Cmd.Parameters.AddWithValue("?", If(DataRinn, ""))
        Cmd.Parameters.AddWithValue("?", If(annotessera, ""))
        Cmd.Parameters.AddWithValue("?", If(NumTessAff, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivPisc, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivPale, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivBallo, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivGinn, ""))
        Cmd.Parameters.AddWithValue("?", If(AttivBGrup, ""))
        Cmd.Parameters.AddWithValue("?", If(ComunDive, ""))
        Cmd.Parameters.AddWithValue("?", If(NAffDive, ""))
        Cmd.Parameters.AddWithValue("?", If(CodSoc, ""))
        Cmd.Parameters.AddWithValue("?", If(annotessera, ""))
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub

    ''' <summary>
    ''' Inserts one Soci row from the member variables, usually after PulisciVariabiliSoci and form
    ''' input have set them; the nineteen parameters match the nineteen columns.
    ''' </summary>
    Public Sub RegistraSoci()
        'qui inserisce un socio
        ConnessioneS.Close()
        Dim Cmd As OleDbCommand
        Cmd = New OleDbCommand("INSERT INTO Soci (CodiceSocio , NomeSocio, ViaSocio, CapSocio, CittaSocio, TelefonoSocio, ProvinciaSocio, CodFisSocio, EmailSocio, annotessera, DataNascita, Piscina, Palestra, ballo, DataRinnovo, CittaNascita, ProvinciaNascita, SituazioneAnag, NomeCompagno) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);")
        Cmd.Parameters.AddWithValue("?", If(numcli, ""))
        Cmd.Parameters.AddWithValue("?", If(nomecli, ""))
        Cmd.Parameters.AddWithValue("?", If(viacli, ""))
        Cmd.Parameters.AddWithValue("?", If(capcli, ""))
        Cmd.Parameters.AddWithValue("?", If(cittacli, ""))
        Cmd.Parameters.AddWithValue("?", If(telecli, ""))
        Cmd.Parameters.AddWithValue("?", If(provcli, ""))
        Cmd.Parameters.AddWithValue("?", If(CodFisCli, ""))
        Cmd.Parameters.AddWithValue("?", If(Emailcli, ""))
        Cmd.Parameters.AddWithValue("?", If(Annotess, ""))
        Cmd.Parameters.AddWithValue("?", If(datnasccli, ""))
        ' Binding is positional, so Pensione, Lavoro and Note fill the Piscina, Palestra and ballo
        ' columns of the list above.
        Cmd.Parameters.AddWithValue("?", If(Pensione, ""))
        Cmd.Parameters.AddWithValue("?", If(Lavoro, ""))
        Cmd.Parameters.AddWithValue("?", If(Note, ""))
        Cmd.Parameters.AddWithValue("?", If(datrinnovo, ""))
        Cmd.Parameters.AddWithValue("?", If(cittanasc, ""))
        Cmd.Parameters.AddWithValue("?", If(ProvNasc, ""))
        Cmd.Parameters.AddWithValue("?", If(StatoAnag, ""))
        Cmd.Parameters.AddWithValue("?", If(CompagnoSoc, ""))
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub
    ''' <summary>
    ''' Rewrites all nineteen columns of the Soci row whose CodiceSocio equals numcli. The twentieth
    ''' parameter repeats numcli for the WHERE, so the code itself never changes, and Pensione,
    ''' Lavoro and Note again land in Piscina, Palestra and ballo.
    ''' </summary>
    Public Sub ModificaSoci()
        ConnessioneS.Close()
        Dim Cmd As OleDbCommand
        Cmd = New OleDbCommand("UPDATE Soci SET Soci.CodiceSocio = ?, Soci.NomeSocio= ?, Soci.ViaSocio= ?, Soci.CapSocio= ?, Soci.CittaSocio= ?, Soci.TelefonoSocio= ?, Soci.ProvinciaSocio= ?,  Soci.CodFisSocio= ?, Soci.EmailSocio= ?, Soci.annotessera= ?, Soci.DataNascita= ?, Soci.Piscina= ?, Soci.Palestra= ?, Soci.ballo= ?, Soci.DataRinnovo= ?, Soci.CittaNascita= ?, Soci.ProvinciaNascita= ?, Soci.SituazioneAnag= ?, Soci.NomeCompagno= ? WHERE Soci.CodiceSocio= ?")
        Cmd.Parameters.AddWithValue("?", If(numcli, ""))
        Cmd.Parameters.AddWithValue("?", If(nomecli, ""))
        Cmd.Parameters.AddWithValue("?", If(viacli, ""))
        Cmd.Parameters.AddWithValue("?", If(capcli, ""))
        Cmd.Parameters.AddWithValue("?", If(cittacli, ""))
        Cmd.Parameters.AddWithValue("?", If(telecli, ""))
        Cmd.Parameters.AddWithValue("?", If(provcli, ""))
        Cmd.Parameters.AddWithValue("?", If(CodFisCli, ""))
        Cmd.Parameters.AddWithValue("?", If(Emailcli, ""))
        Cmd.Parameters.AddWithValue("?", If(Annotess, ""))
        Cmd.Parameters.AddWithValue("?", If(datnasccli, ""))
        Cmd.Parameters.AddWithValue("?", If(Pensione, ""))
        Cmd.Parameters.AddWithValue("?", If(Lavoro, ""))
        Cmd.Parameters.AddWithValue("?", If(Note, ""))
        Cmd.Parameters.AddWithValue("?", If(datrinnovo, ""))
        Cmd.Parameters.AddWithValue("?", If(cittanasc, ""))
        Cmd.Parameters.AddWithValue("?", If(ProvNasc, ""))
        Cmd.Parameters.AddWithValue("?", If(StatoAnag, ""))
        Cmd.Parameters.AddWithValue("?", If(CompagnoSoc, ""))
        Cmd.Parameters.AddWithValue("?", If(numcli, ""))
        ConnessioneS.Open()
        Cmd.Connection = ConnessioneS
        Cmd.ExecuteNonQuery()
        ConnessioneS.Close()
    End Sub

End Module
