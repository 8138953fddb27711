' Seeds fixed lookup tables and handles birthday-letter records, all through shared fields in
' ModuloVariabili and the shared connection ConnessioneS. The search routine reads every row of
' compleanni and fetches each member from soci through trovasoci. It filters rows by year and by
' either a name fragment or a print date, and fills a fixed-width list on Riordin.
' ScriviCompleanni stores one compleanni row from the shared member number, a derived year and the
' print date. The seeding routines assign shared fields and then call a writer with no arguments,
' so each block of assignments must come before its call.
Imports System
Imports System.Data.OleDb


Partial Module DataBase


    ''' <summary>
    ''' Lists birthday-letter rows for the year typed in Paginiz.TextBox4. A row is kept when the
    ''' member name contains the text in Paginiz.TextBox17 or, when that text looks like a date,
    ''' when the letter print date equals it. Each hit becomes one line in Riordin.ListBox1, and the
    ''' running count is shown in Riordin.TextBox1.
    ''' </summary>
    Sub cercaletterainviata()

        ' Shared fields are cleared first because they still hold values from the last search or
        ' member lookup.
        ModuloVariabili.gin = ""
        ModuloVariabili.men = ""
        ModuloVariabili.anna = ""
        ModuloVariabili.RigA = 0

        ModuloVariabili.DatStamp = ""
        ModuloVariabili.a = 0
      
        Riordin.ListBox1.Items.Clear()
        ModuloVariabili.Dip = 1
        ModuloVariabili.rg = 0
        Riordin.TextBox1.Text = 0
        ' Only the search text is uppercased; the stored name from soci is compared as it comes.
        ModuloVariabili.NomeRich = UCase(Paginiz.TextBox17.Text)

        ' A slash as the third character switches to date mode (a = 1). Text shaped like
        ' dd/mm/yyyy is then matched whole against DataStampaLett instead of being used as a name
        ' fragment.
        If Mid(ModuloVariabili.NomeRich, 3, 1) = "/" Then
            ModuloVariabili.a = 1
            ModuloVariabili.DatStamp = Trim(ModuloVariabili.NomeRich)
        End If

        ' Lung is the width of the window compared at each position of the name. An empty search
        ' gives 0, and Mid with length 0 returns "", which equals the empty search, so every
        ' member with a non-blank name is listed.
        ModuloVariabili.Lung = Len(ModuloVariabili.NomeRich)

        '-------------------------------

        ModuloVariabili.ConnessioneS.Close()
        Dim produci As New OleDbCommand("SELECT * From compleanni")
        ' Open comes after the Close above because opening an OleDbConnection that is already open
        ' throws. trovasoci later runs its own query on this same open connection.
        ModuloVariabili.ConnessioneS.Open()
        produci.Connection = ModuloVariabili.ConnessioneS
        ModuloVariabili.rst = produci.ExecuteReader()

        ' Rows are read only when CheckBox5 is ticked; otherwise the list stays empty and the
        ' count stays 0.
        If Paginiz.CheckBox5.Checked = True Then
           
            Do While ModuloVariabili.rst.Read


                ' Each compleanni row gives the member number, the year and the letter print date,
                ' which trovasoci and the filters below use.
                ModuloVariabili.NumSoc = ModuloVariabili.rst("NumeroSocioCom")
                ModuloVariabili.AnnoCompl = ModuloVariabili.rst("AnnoCompleanno")
                ModuloVariabili.DataStamp = ModuloVariabili.rst("DataStampaLett")

                ' Val turns both sides into numbers, so surrounding spaces do not stop a match,
                ' and text that is not a number counts as 0.
                If Val(ModuloVariabili.AnnoCompl) = Val(Paginiz.TextBox4.Text) Then

                    ' In date mode, the empty Then branch drops a row with a different print date
                    ' before any lookup in soci.
                    If ModuloVariabili.a = 1 And ModuloVariabili.DataStamp <> ModuloVariabili.DatStamp Then

                    Else
                        ' Fills nomeCL, viaCL, cittaCL, NTess, capcli and datnasccli for NumSoc.
                        ' If soci has no such member, those fields keep the previous member's
                        ' values.
                        trovasoci()

                        ' The scan covers the trimmed name's length. A blank name gives 0
                        ' iterations, so the row falls through to k1 and is never listed, in
                        ' either mode.
                        ModuloVariabili.lungh = Len(Trim(ModuloVariabili.nomeCL))
                        For i = 1 To ModuloVariabili.lungh
                            ' Slides a window of Lung characters along the name and jumps out on
                            ' the first hit: searching "ROS" in "ROSSI MARIO" matches at i = 1.
                            If ModuloVariabili.a = 0 And Mid(ModuloVariabili.nomeCL, i, ModuloVariabili.Lung) = ModuloVariabili.NomeRich Then GoTo K

                            ' In date mode this test is already true at i = 1, since unequal dates
                            ' were dropped above, so every row reaching here with a non-blank name
                            ' is listed.
                            If ModuloVariabili.a = 1 And ModuloVariabili.DataStamp = ModuloVariabili.DatStamp Then
                                GoTo K
                            End If
                        Next

                        ' Reached only when no position matched; skips to the next row.
                        GoTo k1
' The birth-date parts are cleared again because the "-" member below never refills them.
K:                      ModuloVariabili.gin = "" : ModuloVariabili.men = "" : ModuloVariabili.anna = ""
                        If (Trim(ModuloVariabili.nomeCL) <> "-") Then

                            ' For a member whose name is "-", gin, men and anna stay empty.
                            ModuloVariabili.gin = Mid(ModuloVariabili.datnasccli, 1, 2)
                            ModuloVariabili.men = Mid(ModuloVariabili.datnasccli, 4, 2)
                            ModuloVariabili.anna = Mid(ModuloVariabili.datnasccli, 7, 4)
                        End If


                        ' Pads day and month to two digits. For the "-" member the empty parts
                        ' become "00", so datanasci ends up as "00/00/".
                        Do While Len(ModuloVariabili.gin) < 2
                            ModuloVariabili.gin = "0" & ModuloVariabili.gin
                        Loop

                        Do While Len(ModuloVariabili.men) < 2
                            ModuloVariabili.men = "0" & ModuloVariabili.men
                        Loop
                        ModuloVariabili.datanasci = (ModuloVariabili.gin & "/" & ModuloVariabili.men & "/" & ModuloVariabili.anna)

                        ' Right-pads the name to 30 characters and street and city to 24, so the "
                        ' | "-separated columns line up. Longer values are not cut and push the
                        ' later columns to the right.
                        Do While Len(ModuloVariabili.nomeCL) < 30
                            ModuloVariabili.nomeCL = ModuloVariabili.nomeCL & " "
                        Loop

                        Do While Len(ModuloVariabili.viaCL) < 24
                            ModuloVariabili.viaCL = ModuloVariabili.viaCL & " "
                        Loop

                        Do While Len(ModuloVariabili.cittaCL) < 24
                            ModuloVariabili.cittaCL = ModuloVariabili.cittaCL & " "
                        Loop

                        ' Reorders the print date from dd/mm/yyyy to yyyy/mm/dd, so the text order
                        ' of the first column follows date order.
                        ModuloVariabili.DaStamp = Right(ModuloVariabili.DataStamp, 4) & "/" & Mid(ModuloVariabili.DataStamp, 4, 2) & "/" & Left(ModuloVariabili.DataStamp, 2)

                        ' Columns in order: print date, name, street, member number, postal code,
                        ' city, birth date.
                        Riordin.ListBox1.Items.Add(ModuloVariabili.DaStamp & " | " & ModuloVariabili.nomeCL & " | " & ModuloVariabili.viaCL & " | " & ModuloVariabili.NTess & " | " & ModuloVariabili.capcli & " | " & ModuloVariabili.cittaCL & " | " & ModuloVariabili.datanasci)
                        ModuloVariabili.rg = ModuloVariabili.rg + 1
                        Riordin.TextBox1.Text = ModuloVariabili.rg
                    End If

                End If
k1:
            Loop

            ' Closed once every row has been read; the next search closes and reopens it at the
            ' top.
            ModuloVariabili.ConnessioneS.Close()

        End If
    End Sub

    ''' <summary>
    ''' Loads one member from soci by NumSoc into the shared fields. It needs ConnessioneS already
    ''' open, as cercaletterainviata leaves it while reading. If several rows share the code, the
    ''' last one read wins; if there are none, every shared field keeps its earlier value.
    ''' </summary>
    Sub trovasoci()

        ' The reader from the previous lookup, if any (none in a new session), is closed first.
        If ModuloVariabili.rst1 IsNot Nothing Then ModuloVariabili.rst1.Close()
        Dim produci As New OleDbCommand("SELECT * From soci Where soci.CodiceSocio=?")
        ' OleDb binds ? placeholders by position, so the parameter name is only a label. NumSoc is
        ' trimmed to drop spaces around the code.
        produci.Parameters.AddWithValue("@CodiceSocio", Trim(ModuloVariabili.NumSoc))
        produci.Connection = ModuloVariabili.ConnessioneS
        ModuloVariabili.rst1 = produci.ExecuteReader()
        Do While ModuloVariabili.rst1.Read
            ModuloVariabili.numcli = ModuloVariabili.rst1("CodiceSocio")
            ModuloVariabili.nomecli = ModuloVariabili.rst1("NomeSocio") ' NOME DEL CLIENTE
            ModuloVariabili.viacli = ModuloVariabili.rst1("ViaSocio") 'VIA DEL CLIENTE
            ModuloVariabili.capcli = ModuloVariabili.rst1("CapSocio") 'CAP  DEL CLIENTE
            ModuloVariabili.cittacli = ModuloVariabili.rst1("CittaSocio") ' CITTA DEL CLIENTE
            ModuloVariabili.telecli = ModuloVariabili.rst1("TelefonoSocio") 'TELEFONO
            ModuloVariabili.provcli = ModuloVariabili.rst1("ProvinciaSocio") 'PROVINCIA DEL CLIENTE
            ModuloVariabili.CodFisCli = ModuloVariabili.rst1("CodFisSocio") 'Codice fiscale
            ModuloVariabili.Emailcli = ModuloVariabili.rst1("EmailSocio") 'Indirizzo e-mail
            ModuloVariabili.Annotess = ModuloVariabili.rst1("annotessera")
            ModuloVariabili.datrinnovo = ModuloVariabili.rst1("DataRinnovo")
            ModuloVariabili.StatoAnag = ModuloVariabili.rst1("SituazioneAnag")
            ModuloVariabili.datnasccli = ModuloVariabili.rst1("DataNascita")
            ModuloVariabili.AttivPis = ModuloVariabili.rst1("Piscina")
            ModuloVariabili.AttivPal = ModuloVariabili.rst1("Palestra")
            ModuloVariabili.AttivBal = ModuloVariabili.rst1("Ballo")
            ModuloVariabili.datrinnovo = ModuloVariabili.rst1("DataRinnovo")
            ModuloVariabili.cittanasc = ModuloVariabili.rst1("CittaNascita")
            ModuloVariabili.StatoAnag = ModuloVariabili.rst1("SituazioneAnag")
            ModuloVariabili.CompagnoSoc = ModuloVariabili.rst1("NomeCompagno")
            ' These CL copies are the ones the caller pads for display, which leaves nomecli,
            ' viacli and cittacli as read.
            ModuloVariabili.NTess = ModuloVariabili.numcli
            ModuloVariabili.nomeCL = ModuloVariabili.nomecli
            ModuloVariabili.viaCL = ModuloVariabili.viacli
            ModuloVariabili.cittaCL = ModuloVariabili.cittacli

           
        Loop

    End Sub

    ''' <summary>
    ''' Records a birthday letter for member NumSoc with year AnnoCompl and print date DataStamp,
    ''' deriving the year from dtnasc and the shared anno. The caller must set NumSoc, DataStamp,
    ''' dtnasc and anno first.
    ''' </summary>
    Sub ScriviCompleanni()

        ModuloVariabili.d = ModuloVariabili.dtnasc
        ' Day, month and year overwrite gin, men and anna, which may still hold values left by a
        ' search.
        ModuloVariabili.gin = ModuloVariabili.d.Day
        ModuloVariabili.men = ModuloVariabili.d.Month
        ModuloVariabili.anna = ModuloVariabili.d.Year

        ' Day and month are padded to two digits, so datanasci is month then day: day 5 of month 3
        ' gives "0305".
        Do While Len(ModuloVariabili.gin) < 2
            ModuloVariabili.gin = "0" & ModuloVariabili.gin
        Loop

        Do While Len(ModuloVariabili.men) < 2
            ModuloVariabili.men = "0" & ModuloVariabili.men
        Loop
        ModuloVariabili.datanasci = (ModuloVariabili.men & ModuloVariabili.gin)
        ' Only days 1 to 13 of January fall below 114 ("0101" to "0113"). Those are rewritten with
        ' the month raised by 12, so "0105" becomes "1305".
        If ModuloVariabili.datanasci < 114 Then
            ModuloVariabili.datanasci = ((ModuloVariabili.men + 12) & ModuloVariabili.gin)
        End If

        ' A rewritten value equals the right-hand side, so the test holds and those early-January
        ' birthdays get year anno + 1. Every other value starts with its own month, which is below
        ' month + 12, so it gets anno. Note that anno here is a different shared field from anna,
        ' the birth year.
        If ModuloVariabili.datanasci >= (ModuloVariabili.men + 12) & ModuloVariabili.gin Then
            ModuloVariabili.AnnoCompl = ModuloVariabili.anno + 1
        Else
            ModuloVariabili.AnnoCompl = ModuloVariabili.anno
        End If

        '-------

        Dim produci As New OleDbCommand("INSERT INTO compleanni (NumeroSocioCom , AnnoCompleanno, DataStampaLett) VALUES (?, ?, ?);")
        ' If(x, "") passes "" when a shared field is Nothing. The three ? placeholders are bound
        ' in the order of these Add calls, which must match the column list.
        produci.Parameters.AddWithValue("@NumeroSocioCom", If(ModuloVariabili.NumSoc, ""))
        produci.Parameters.AddWithValue("@AnnoCompleanno", If(ModuloVariabili.AnnoCompl, ""))
        produci.Parameters.AddWithValue("@DataStampaLett", If(ModuloVariabili.DataStamp, ""))

        ' Open throws if ConnessioneS is already open, so callers must leave it closed; it is
        ' closed again right after the insert.
        ModuloVariabili.ConnessioneS.Open()
        produci.Connection = ModuloVariabili.ConnessioneS
        produci.ExecuteNonQuery()
        ModuloVariabili.ConnessioneS.Close()

    End Sub

    ''' <summary>
    ''' Writes five movement headings; each call comes right after Voce is set. The same five
    ''' strings appear as VoceCosti in InserCausalFisse, so a heading changed here must be changed
    ''' there too.
    ''' </summary>
    Sub InseVociMovim()
        ModuloVariabili.Voce = "Gestione conto banca"
        ScriviVoceMovimenti()

        ModuloVariabili.Voce = "Gestione del centro"
        ScriviVoceMovimenti()

        ModuloVariabili.Voce = "Attività interne"
        ScriviVoceMovimenti()

        ModuloVariabili.Voce = "Attività sportive"
        ScriviVoceMovimenti()

        ModuloVariabili.Voce = "Viaggi e soggiorni"
        ScriviVoceMovimenti()

    End Sub

    ''' <summary>
    ''' Seeds the activities coded "1" to "5" through ScriviAttivita. Every instructor field is "-"
    ''' except NmIstr, which is "_", and only CosAtt(1) is set.
    ''' </summary>
    Sub InserisciAttivita()
        ModuloVariabili.CdAtt = "1"
        ModuloVariabili.DsAtt = "PISCINA"
        ModuloVariabili.CosAtt(1) = "-"
        ModuloVariabili.NmIstr = "_"
        ModuloVariabili.RsIstr = "-"
        ModuloVariabili.CtIstr = "-"
        ModuloVariabili.CfIstr = "-"
        ModuloVariabili.IvIstr = "-"
        ModuloVariabili.IbIstr = "-"
        ScriviAttivita()

        ModuloVariabili.CdAtt = "2"
        ModuloVariabili.DsAtt = "PALESTRA"
        ModuloVariabili.CosAtt(1) = "-"
        ModuloVariabili.NmIstr = "_"
        ModuloVariabili.RsIstr = "-"
        ModuloVariabili.CtIstr = "-"
        ModuloVariabili.CfIstr = "-"
        ModuloVariabili.IvIstr = "-"
        ModuloVariabili.IbIstr = "-"
        ScriviAttivita()

        ModuloVariabili.CdAtt = "3"
        ModuloVariabili.DsAtt = "BALLO"
        ModuloVariabili.CosAtt(1) = "-"
        ModuloVariabili.NmIstr = "_"
        ModuloVariabili.RsIstr = "-"
        ModuloVariabili.CtIstr = "-"
        ModuloVariabili.CfIstr = "-"
        ModuloVariabili.IvIstr = "-"
        ModuloVariabili.IbIstr = "-"
        ScriviAttivita()

        ModuloVariabili.CdAtt = "4"
        ModuloVariabili.DsAtt = "GINNASTICA"
        ModuloVariabili.CosAtt(1) = "-"
        ModuloVariabili.NmIstr = "_"
        ModuloVariabili.RsIstr = "-"
        ModuloVariabili.CtIstr = "-"
        ModuloVariabili.CfIstr = "-"
        ModuloVariabili.IvIstr = "-"
        ModuloVariabili.IbIstr = "-"
        ScriviAttivita()

        ModuloVariabili.CdAtt = "5"
        ModuloVariabili.DsAtt = "BALLI GRUPPO"
        ModuloVariabili.CosAtt(1) = "-"
        ModuloVariabili.NmIstr = "_"
        ModuloVariabili.RsIstr = "-"
        ModuloVariabili.CtIstr = "-"
        ModuloVariabili.CfIstr = "-"
        ModuloVariabili.IvIstr = "-"
        ModuloVariabili.IbIstr = "-"
        ScriviAttivita()

    End Sub

    ''' <summary>
    ''' Seeds the movement groups through ScriviGruppoMovimento. The codes are three-digit text with
    ''' leading zeros, such as "001" and "075".
    ''' </summary>
    Sub InserGruppoMov()

        ModuloVariabili.CodGrupMov = "001"
        ModuloVariabili.DescGrupMov = "Gestione Centro"
        ScriviGruppoMovimento()

        ModuloVariabili.CodGrupMov = "002"
        ModuloVariabili.DescGrupMov = "Tesseramento al centro"
        ScriviGruppoMovimento()

        ModuloVariabili.CodGrupMov = "003"
        ModuloVariabili.DescGrupMov = "Affigliazione Organizzazione Esterna"
        ScriviGruppoMovimento()

        ModuloVariabili.CodGrupMov = "012"
        ModuloVariabili.DescGrupMov = "Corso di nuoto"
        ScriviGruppoMovimento()

        ModuloVariabili.CodGrupMov = "014"
        ModuloVariabili.DescGrupMov = "Corso Palestra"
        ScriviGruppoMovimento()

        ModuloVariabili.CodGrupMov = "043"
        ModuloVariabili.DescGrupMov = "Corso di ballo"
        ScriviGruppoMovimento()

        ModuloVariabili.CodGrupMov = "068"
        ModuloVariabili.DescGrupMov = "Corso di ginnastica"
        ScriviGruppoMovimento()

        ModuloVariabili.CodGrupMov = "075"
        ModuloVariabili.DescGrupMov = "Corsi per balli di gruppo"
        ScriviGruppoMovimento()

    End Sub

    ''' <summary>
    ''' Seeds the predefined notes through RegistraNote. All four shared fields NumePre, NotaPre,
    ''' VoceCosti and TipoPre are reassigned before every call, so nothing carries over from the
    ''' previous note.
    ''' </summary>
    Sub InserCausalFisse()
        'Note Predef
        ModuloVariabili.NumePre = "RGP1"
        ModuloVariabili.NotaPre = "Residuo Gestione Precedente"
        ' Every VoceCosti value in this routine is one of the five headings written by
        ' InseVociMovim, letter for letter.
        ModuloVariabili.VoceCosti = "Gestione conto banca"
        ' Every TipoPre code in this list ends in E or U; some carry a prefix such as A1, A2, A2.1
        ' or A5.
        ModuloVariabili.TipoPre = "E"
        RegistraNote()

        ModuloVariabili.NumePre = "RGP2"
        ModuloVariabili.NotaPre = "Residuo Gestione Precedente"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "E"
        RegistraNote()

        ModuloVariabili.NumePre = "RGP3"
        ModuloVariabili.NotaPre = "Residuo Gestione Precedente"
        ModuloVariabili.VoceCosti = "Attività interne"
        ModuloVariabili.TipoPre = "E"
        RegistraNote()

        ModuloVariabili.NumePre = "RGP4"
        ModuloVariabili.NotaPre = "Residuo Gestione Precedente"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "E"
        RegistraNote()

        ModuloVariabili.NumePre = "RGP5"
        ModuloVariabili.NotaPre = "Residuo Gestione Precedente"
        ModuloVariabili.VoceCosti = "Viaggi e soggiorni"
        ModuloVariabili.TipoPre = "E"
        RegistraNote()

        ModuloVariabili.NumePre = "RC01"
        ModuloVariabili.NotaPre = "Residuo Iniziale Cassa Attivo"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "E"
        RegistraNote()

        ModuloVariabili.NumePre = "RC02"
        ModuloVariabili.NotaPre = "Residuo Iniziale Cassa Negativo"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()

        ModuloVariabili.NumePre = "RP03"
        ModuloVariabili.NotaPre = "Rimb. socio quota eccedente non dovuta.(Att.Inter)"
        ModuloVariabili.VoceCosti = "Attività interne"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()

        ModuloVariabili.NumePre = "RP04"
        ModuloVariabili.NotaPre = "Rimborso socio quota eccedente non dovuta (Viaggi)"
        ModuloVariabili.VoceCosti = "Viaggi e soggiorni"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()

        ModuloVariabili.NumePre = "CC01"
        ModuloVariabili.NotaPre = "Residuo Iniziale Conto Corrente"
        ModuloVariabili.VoceCosti = "Gestione conto banca"
        ModuloVariabili.TipoPre = "E"
        RegistraNote()

        ModuloVariabili.NumePre = "CS01"
        ModuloVariabili.NotaPre = "Contributo Socio per partecipazione"
        ModuloVariabili.VoceCosti = "Attività interne"
        ModuloVariabili.TipoPre = "A2E"
        RegistraNote()

        ModuloVariabili.NumePre = "QS01"
        ModuloVariabili.NotaPre = "Quota Associativa"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "A1E"
        RegistraNote()

        ModuloVariabili.NumePre = "RP01"
        ModuloVariabili.NotaPre = "Rimborso Contributo x Revoca prenotazione "
        ModuloVariabili.VoceCosti = "Attività interne"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()


        ModuloVariabili.NumePre = "RP02"
        ModuloVariabili.NotaPre = "Rimborso Contributo x Revoca prenot. per viaggi"
        ModuloVariabili.VoceCosti = "Viaggi e soggiorni"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()

        ModuloVariabili.NumePre = "AR02"
        ModuloVariabili.NotaPre = "Addebito penale per Revoca prenotazione viaggi"
        ModuloVariabili.VoceCosti = "Viaggi e soggiorni"
        ModuloVariabili.TipoPre = "E"
        RegistraNote()

        ModuloVariabili.NumePre = "TS01"
        ModuloVariabili.NotaPre = "Costi Tessere Affigliazione"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "A5U"
        RegistraNote()

        ModuloVariabili.NumePre = "I001"
        ModuloVariabili.NotaPre = "Incasso BAR"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "A2.1E"
        RegistraNote()

        ' Some codes are digits only, such as "0024"; the leading zeros are part of the code text.
        ModuloVariabili.NumePre = "0024"
        ModuloVariabili.NotaPre = "Prodotti per il bar del centro"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "A1U"
        RegistraNote()

        ModuloVariabili.NumePre = "RS01"
        ModuloVariabili.NotaPre = "Rimborso Spese per viagi inerenti al centro"
        ModuloVariabili.VoceCosti = "Attività interne"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()


        ModuloVariabili.NumePre = "RS03"
        ModuloVariabili.NotaPre = "Rimborso Spese servizio bar "
        ModuloVariabili.VoceCosti = "Attività interne"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()


        ModuloVariabili.NumePre = "VB01"
        ModuloVariabili.NotaPre = "Francobolli per lettere"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "A1U"
        RegistraNote()

        ModuloVariabili.NumePre = "VB02"
        ModuloVariabili.NotaPre = "Marche da Bollo"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "A1U"
        RegistraNote()

        ModuloVariabili.NumePre = "CS22"
        ModuloVariabili.NotaPre = "Contributo soci x corso di ballo"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2E"
        RegistraNote()

        ModuloVariabili.NumePre = "0012"
        ModuloVariabili.NotaPre = "Compenso Istruttore corso di ballo"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2U"
        RegistraNote()
        


        ModuloVariabili.NumePre = "CS23"
        ModuloVariabili.NotaPre = "Contributo soci x corso di nuoto"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2E"
        RegistraNote()

        ModuloVariabili.NumePre = "0004"
        ModuloVariabili.NotaPre = "Compenzo Istruttore x corso di nuoto"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2U"
        RegistraNote()

        ModuloVariabili.NumePre = "CS24"
        ModuloVariabili.NotaPre = "Contributo soci per palestra"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2E"
        RegistraNote()

        ModuloVariabili.NumePre = "0076"
        ModuloVariabili.NotaPre = "Compenzo Istruttore per palestra"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2U"
        RegistraNote()

        ModuloVariabili.NumePre = "CS40"
        ModuloVariabili.NotaPre = "Contributo soci per ginnastica"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2E"
        RegistraNote()

        ModuloVariabili.NumePre = "CS44"
        ModuloVariabili.NotaPre = "Contributo soci per corso balli di gruppo"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2E"
        RegistraNote()

        ModuloVariabili.NumePre = "0231"
        ModuloVariabili.NotaPre = "Compenso istruttore corso ginnastica"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2U"
        RegistraNote()


        ModuloVariabili.NumePre = "0258"
        ModuloVariabili.NotaPre = "Compenso istruttore per balli gruppo"
        ModuloVariabili.VoceCosti = "Attività sportive"
        ModuloVariabili.TipoPre = "A2U"
        RegistraNote()

        ModuloVariabili.NumePre = "PR01"
        ModuloVariabili.NotaPre = "Prelievo dalla banca in contanti"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "E"
        RegistraNote()

        ModuloVariabili.NumePre = "D001"
        ModuloVariabili.NotaPre = "Deposito in banca dai contanti"
        ModuloVariabili.VoceCosti = "Gestione del centro"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()

        ModuloVariabili.NumePre = "D002"
        ModuloVariabili.NotaPre = "Deposito in banca dai contanti x viaggi"
        ModuloVariabili.VoceCosti = "Viaggi e soggiorni"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()

        ModuloVariabili.NumePre = "0043"
        ModuloVariabili.NotaPre = "Bonifici"
        ModuloVariabili.VoceCosti = "Gestione conto banca"
        ModuloVariabili.TipoPre = "U"
        RegistraNote()

    End Sub

End Module
