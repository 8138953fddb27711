' Sets up a new archive and its fixed reference data, and checks the control letter of an Italian
' codice fiscale. ControllaSoci builds the database and its tables only when the archive path is
' missing, then seeds the activities. The three seeding routines write movement categories,
' movement groups and fixed causals by assigning module-level variables and then calling a writer
' once per record. controllacf scores the characters of cof through controllo_ndi and
' controllo_npa, which both return their score through the shared n, and reports the outcome in
' xcf. Data moves between all these routines through module state, so each variable must be set
' before the call that reads it.
Partial Module Module1

    ''' <summary>
    ''' The year label is refreshed on every call, but the database is built only when the archive
    ''' path does not exist, and the shared connection is closed in either case.
    ''' </summary>
    Sub ControllaSoci()
        Paginiz.AnnGest.Text = anno
        ' Dir returns an empty string when nothing matches the path, so this branch runs only for
        ' a missing archive; an existing archive goes straight to closing the connection.
        If Dir(CartelArchiv + Archivio, vbDirectory) = vbNullString Then
            ' Set before any builder runs, so the value is already in place for anything that
            ' reads provenienza while the archive is being created.
            provenienza = "creazione"
            ' The database must be created before any tables can be added, so this call comes
            ' first and the table builders follow it.
            CreateDbCentro(CartelArchiv + Archivio)
            Crea_DbAcces.AggiungiTabSoci()
            Crea_DbAcces.AggiungiTabTessere()
            Crea_DbAcces.aggiungiFregAttivita()
            Crea_DbAcces.agiungiTabCompleanni()
            Crea_DbAcces.AggiungiTabNonSoci()
            Crea_DbAcces.AgiungiTabComunicazioni()
            Crea_DbAcces.AggiungiTabAttivita()
            ' The five activities, with no season yet: Frequenze carries each one into the season.
            AnnoAtt = ""
            InserisciAttivita()
        Else


        End If
        ' Runs on both branches, including when the archive already existed and none of the calls
        ' above were made.
        ConnessioneS.Close()
    End Sub
    ''' <summary>
    ''' Seeds the five movement categories. ScriviVoceMovimenti takes its text from Voce, so each
    ''' assignment must come right before its call. The same five texts reappear as VoceCosti values
    ''' in InserCausalFisse, so a change to one spelling leaves the two lists out of step.
    ''' </summary>
    Public Sub InseVociMovim()
        Voce = "Gestione conto banca"
        ScriviVoceMovimenti()
        Voce = "Gestione del centro"
        ScriviVoceMovimenti()
        Voce = "Attività interne"
        ScriviVoceMovimenti()
        Voce = "Attività sportive"
        ScriviVoceMovimenti()
        Voce = "Viaggi e soggiorni"
        ScriviVoceMovimenti()
    End Sub
    ''' <summary>
    ''' Seeds movement groups as code and description pairs through CodGrupMov and DescGrupMov. The
    ''' codes are three-digit strings with gaps between them, and they are kept as strings so that
    ''' their leading zeros survive.
    ''' </summary>
    Public Sub InserGruppoMov()
        CodGrupMov = "001"
        DescGrupMov = "Gestione Centro"
        ScriviGruppoMovimento()
        CodGrupMov = "002"
        DescGrupMov = "Tesseramento al centro"
        ScriviGruppoMovimento()
        CodGrupMov = "003"
        DescGrupMov = "Affigliazione Organizzazione Esterna"
        ScriviGruppoMovimento()
        CodGrupMov = "012"
        DescGrupMov = "Corso di nuoto"
        ScriviGruppoMovimento()
        CodGrupMov = "014"
        DescGrupMov = "Corso Palestra"
        ScriviGruppoMovimento()
        CodGrupMov = "043"
        DescGrupMov = "Corso di ballo"
        ScriviGruppoMovimento()
        CodGrupMov = "068"
        DescGrupMov = "Corso di ginnastica"
        ScriviGruppoMovimento()
        CodGrupMov = "075"
        DescGrupMov = "Corsi per balli di gruppo"
        ScriviGruppoMovimento()

    End Sub
    ''' <summary>
    ''' Seeds the fixed causals. Each record is four assignments followed by RegistraNote. A skipped
    ''' assignment would leave the previous record's value in the shared variable, and that value
    ''' would be written again.
    ''' </summary>
    Public Sub InserCausalFisse()
        ' In this list TipoPre is only ever E or U, and VoceCosti always names one of the five
        ' categories written by InseVociMovim.
        NumePre = "RGP1"
        NotaPre = "Residuo Gestione Precedente (Gest CC)"
        VoceCosti = "Gestione conto banca"
        TipoPre = "E"
        RegistraNote()
        NumePre = "RGP2"
        NotaPre = "Residuo Gestione Precedente (Gest Cent)"
        VoceCosti = "Gestione del centro"
        TipoPre = "E"
        RegistraNote()
        NumePre = "RGP3"
        NotaPre = "Residuo Gestione Precedente (Att. Int)"
        VoceCosti = "Attività interne"
        TipoPre = "E"
        RegistraNote()
        NumePre = "RGP4"
        NotaPre = "Residuo Gestione Precedente (Att. Mot)"
        VoceCosti = "Attività sportive"
        TipoPre = "E"
        RegistraNote()
        NumePre = "RGP5"
        NotaPre = "Residuo Gestione Precedente (viaggi)"
        VoceCosti = "Viaggi e soggiorni"
        TipoPre = "E"
        RegistraNote()
        NumePre = "RC01"
        NotaPre = "Residuo Iniziale Cassa Attivo"
        VoceCosti = "Gestione del centro"
        TipoPre = "E"
        RegistraNote()
        NumePre = "RC02"
        NotaPre = "Residuo Iniziale Cassa Negativo"
        VoceCosti = "Gestione del centro"
        TipoPre = "U"
        RegistraNote()
        NumePre = "RP03"
        NotaPre = "Rimb. socio quota eccedente non dovuta.(Att.Inter)"
        VoceCosti = "Attività interne"
        TipoPre = "U"
        RegistraNote()
        NumePre = "RP04"
        NotaPre = "Rimborso socio quota eccedente non dovuta (Viaggi)"
        VoceCosti = "Viaggi e soggiorni"
        TipoPre = "U"
        RegistraNote()
        NumePre = "CC01"
        NotaPre = "Residuo Iniziale Conto Corrente a Credito"
        VoceCosti = "Gestione conto banca"
        TipoPre = "E"
        RegistraNote()
        NumePre = "CC02"
        NotaPre = "Residuo Iniziale Conto Corrente a Debito"
        VoceCosti = "Gestione conto banca"
        TipoPre = "E"
        RegistraNote()
        NumePre = "ST01"
        NotaPre = "Storno Pagamento Pos"
        VoceCosti = "Gestione conto banca"
        TipoPre = "E"
        RegistraNote()
        NumePre = "CS01"
        NotaPre = "Contributo Socio per partecipazione"
        VoceCosti = "Attività interne"
        TipoPre = "E"
        RegistraNote()
        NumePre = "QS01"
        NotaPre = "Quota Associativa"
        VoceCosti = "Gestione del centro"
        TipoPre = "E"
        RegistraNote()
        NumePre = "RP01"
        NotaPre = "Rimborso Contributo x Revoca prenotazione "
        VoceCosti = "Attività interne"
        TipoPre = "U"
        RegistraNote()
        NumePre = "RP02"
        NotaPre = "Rimborso Contributo x Revoca prenot. per viaggi"
        VoceCosti = "Viaggi e soggiorni"
        TipoPre = "U"
        RegistraNote()
        NumePre = "AR02"
        NotaPre = "Addebito penale per Revoca prenotazione viaggi"
        VoceCosti = "Viaggi e soggiorni"
        TipoPre = "E"
        RegistraNote()
        NumePre = "TS01"
        NotaPre = "Tesseramento Affigliazione"
        VoceCosti = "Gestione del centro"
        TipoPre = "U"
        RegistraNote()
        NumePre = "I001"
        NotaPre = "Incasso BAR"
        VoceCosti = "Gestione del centro"
        TipoPre = "E"
        RegistraNote()
        NumePre = "0024"
        NotaPre = "Prodotti per il bar del centro"
        VoceCosti = "Gestione del centro"
        TipoPre = "U"
        RegistraNote()
        NumePre = "RS01"
        NotaPre = "Rimborso Spese per viagi inerenti al centro"
        VoceCosti = "Attività interne"
        TipoPre = "U"
        RegistraNote()
        NumePre = "RS03"
        NotaPre = "Rimborso Spese servizio bar "
        VoceCosti = "Attività interne"
        TipoPre = "U"
        RegistraNote()
        NumePre = "VB01"
        NotaPre = "Francobolli per lettere"
        VoceCosti = "Gestione del centro"
        TipoPre = "U"
        RegistraNote()
        NumePre = "VB02"
        NotaPre = "Marche da Bollo"
        VoceCosti = "Gestione del centro"
        TipoPre = "U"
        RegistraNote()
        NumePre = "CS22"
        NotaPre = "Contributo soci x corso di ballo"
        VoceCosti = "Attività sportive"
        TipoPre = "E"
        RegistraNote()
        NumePre = "RP11"
        NotaPre = "Rimborso soci quota corso di ballo"
        VoceCosti = "Attività sportive"
        TipoPre = "U"
        RegistraNote()
        NumePre = "RP12"
        NotaPre = "Rimborso soci quota corso di nuoto"
        VoceCosti = "Attività sportive"
        TipoPre = "U"
        RegistraNote()
        NumePre = "RP13"
        NotaPre = "Rimborso soci quota corso in palestra"
        VoceCosti = "Attività sportive"
        TipoPre = "U"
        RegistraNote()

        NumePre = "RP14"
        NotaPre = "Rimborso soci quota corso di ginnastica"
        VoceCosti = "Attività sportive"
        TipoPre = "U"
        RegistraNote()
        NumePre = "RP15"
        NotaPre = "Rimborso soci quota corso di balli grup"
        VoceCosti = "Attività sportive"
        TipoPre = "U"

        ' This call belongs to the RP15 assignments above the blank line. It still writes only one
        ' record.
        RegistraNote()
        ' Not every code has a letter prefix. Numeric codes such as 0012 and 0231 are strings too,
        ' so their leading zeros are kept.
        NumePre = "0012"
        NotaPre = "Compenso Istruttore corso di ballo"
        VoceCosti = "Attività sportive"
        TipoPre = "U"
        RegistraNote()
        NumePre = "CS23"
        NotaPre = "Contributo soci x corso di nuoto"
        VoceCosti = "Attività sportive"
        TipoPre = "E"
        RegistraNote()
        NumePre = "0004"
        NotaPre = "Contributo x corso di nuoto"
        VoceCosti = "Attività sportive"
        TipoPre = "U"
        RegistraNote()
        NumePre = "CS24"
        NotaPre = "Contributo soci per palestra"
        VoceCosti = "Attività sportive"
        TipoPre = "E"
        RegistraNote()
        NumePre = "0076"
        NotaPre = "Contributo per palestra"
        VoceCosti = "Attività sportive"
        TipoPre = "U"
        RegistraNote()
        NumePre = "CS40"
        NotaPre = "Contributo soci per ginnastica"
        VoceCosti = "Attività sportive"
        TipoPre = "E"
        RegistraNote()
        NumePre = "CS44"
        NotaPre = "Contributo soci per corso balli di gruppo"
        VoceCosti = "Attività sportive"
        TipoPre = "E"
        RegistraNote()
        NumePre = "0231"
        NotaPre = "Compenso istruttore corso ginnastica"
        VoceCosti = "Attività sportive"
        TipoPre = "U"
        RegistraNote()
        NumePre = "0258"
        NotaPre = "Compenso istruttore per balli gruppo"
        VoceCosti = "Attività sportive"
        TipoPre = "U"
        RegistraNote()
        NumePre = "PR01"
        NotaPre = "Prelievo dalla banca in contanti"
        VoceCosti = "Gestione del centro"
        TipoPre = "E"
        RegistraNote()
        NumePre = "D001"
        NotaPre = "Deposito in banca dai contanti"
        VoceCosti = "Gestione del centro"
        TipoPre = "U"
        RegistraNote()
        NumePre = "D002"
        NotaPre = "Deposito in banca dai contanti x viaggi"
        VoceCosti = "Viaggi e soggiorni"
        TipoPre = "U"
        RegistraNote()
        NumePre = "0043"
        NotaPre = "Bonifici"
        VoceCosti = "Gestione conto banca"
        TipoPre = "U"
        RegistraNote()
        NumePre = "0013"
        NotaPre = "Tessere Affigliazione"
        VoceCosti = "Gestione del centro"
        TipoPre = "U"
        RegistraNote()
        NumePre = "0010"
        NotaPre = "SIAE - per Trattenimenti danzanti gratuiti"
        VoceCosti = "Attività interne"
        TipoPre = "U"
        RegistraNote()
        NumePre = "0053"
        NotaPre = "SIAE  per Musica Ambiente"
        VoceCosti = "Gestione del centro"
        TipoPre = "U"
        RegistraNote()
        ' DS01 is the last record. To add a causal, copy a four-assignment block with its
        ' RegistraNote call and use a code not already listed.
        NumePre = "DS01"
        NotaPre = "Donazione volontaria soci"
        VoceCosti = "Gestione del centro"
        TipoPre = "U"
        RegistraNote()

    End Sub
    ''' <summary>
    ''' Checks the sixteenth character of cof against a letter computed from the first fifteen,
    ''' following the codice fiscale rule. The result is left in xcf as si or no. A message box is
    ''' shown only on a mismatch, and crea_datnascita is called only on a match.
    ''' </summary>
    Public Sub controllacf()
        Dim a As Double
        car = ""
        ndi = 0
        ' Scores odd positions 1 to 15, eight characters, through controllo_ndi. Because n is
        ' reset to 0 before each call, a character that matches no case adds 0. This includes a
        ' lowercase letter or the empty string that Mid returns past the end of a short cof.
        For X = 1 To 15 Step 2
            car = Mid(cof, X, 1)
            n = 0
            controllo_ndi()
            ndi = ndi + n
        Next
        car = ""
        npa = 0
        ' Scores even positions 2 to 14, seven characters, through controllo_npa.
        For X = 2 To 14 Step 2
            car = Mid(cof, X, 1)
            n = 0
            controllo_npa()
            npa = npa + n
        Next
        car = ""
        ' These steps take the sum modulo 26. For a total of 53, a is about 2.04, Int gives 2, xnc
        ' is 52 and nuco is 1.
        a = (npa + ndi) / 26
        xnpa = npa + ndi
        xnc = (26 * Int(a))
        nuco = xnpa - xnc
        ' Maps nuco 0-25 to A-Z through Chr(X + 65). With nuco 1 the loop stops at X = 1 and le
        ' becomes B. The sum is never negative, so nuco always falls in 0-25 and le is always set
        ' here.
        For X = 0 To 25
            If nuco = X Then

                le = Chr(X + 65)
                Exit For
            End If
        Next X
        ' The code is treated as valid unless the comparison below fails.
        xcf = "si"

        ' If cof has fewer than 16 characters, Mid gives an empty string here. That never equals a
        ' letter, so a short code is reported invalid.
        If le <> Mid(cof, 16, 1) Then
            MESSAGGIO = MsgBox("CODICE FISCALE NON VALIDO", MsgBoxStyle.OkOnly, "CONTROLLO CODICE FISCALE")
            xcf = "no"
        Else
            crea_datnascita()
        End If
    End Sub
    ''' <summary>
    ''' Holds the odd-position values. Each digit shares the value of the letter in the same place
    ''' of the sequence, 0 with A through 9 with J, and K to Z have their own values. Every If is
    ''' tested, but the cases never overlap, so at most one of them assigns n. Unmatched input
    ''' leaves n as the caller set it.
    ''' </summary>
    Public Sub controllo_ndi()
        Dim condition As Boolean

        condition = car = "A" Or car = "0"
        ' A and 0 give 1 while B and 1 give 0, so this table does not follow alphabetical order.
        ' Each value from 0 to 25 still appears exactly once.
        If condition Then
            n = 1
        End If

        condition = car = "B" Or car = "1"
        If condition Then
            n = 0
        End If
        condition = car = "C" Or car = "2"
        If condition Then
            n = 5
        End If
        condition = car = "D" Or car = "3"
        If condition Then
            n = 7
        End If
        condition = car = "E" Or car = "4"
        If condition Then
            n = 9
        End If
        condition = car = "F" Or car = "5"
        If condition Then
            n = 13
        End If
        condition = car = "G" Or car = "6"
        If condition Then
            n = 15
        End If
        condition = car = "H" Or car = "7"
        If condition Then
            n = 17
        End If
        condition = car = "I" Or car = "8"
        If condition Then
            n = 19
        End If
        condition = car = "J" Or car = "9"
        If condition Then
            n = 21
        End If
        condition = car = "K"
        If condition Then
            n = 2
        End If
        condition = car = "L"
        If condition Then
            n = 4
        End If

        condition = car = "M"
        If condition Then
            n = 18
        End If
        condition = car = "N"
        If condition Then
            n = 20
        End If
        condition = car = "O"
        If condition Then
            n = 11
        End If
        condition = car = "P"
        If condition Then
            n = 3
        End If
        condition = car = "Q"
        If condition Then
            n = 6
        End If
        condition = car = "R"
        If condition Then
            n = 8
        End If
        condition = car = "S"
        If condition Then
            n = 12
        End If
        condition = car = "T"
        If condition Then
            n = 14
        End If
        condition = car = "U"
        If condition Then
            n = 16
        End If
        condition = car = "V"
        If condition Then
            n = 10
        End If
        condition = car = "W"
        If condition Then
            n = 22
        End If
        condition = car = "X"
        If condition Then
            n = 25
        End If
        condition = car = "Y"
        If condition Then
            n = 24
        End If
        condition = car = "Z"
        ' In this table Z gives 23, and the top value, 25, belongs to X.
        If condition Then
            n = 23
        End If
    End Sub
    ''' <summary>
    ''' Holds the even-position values. Digits 0-9 give their own value and letters give their
    ''' alphabet place counted from 0, so C and 2 both give 2. As in controllo_ndi, unmatched input
    ''' leaves n untouched.
    ''' </summary>
    Public Sub controllo_npa()

        Dim condition As Boolean

        condition = car = "A" Or car = "0"
        If condition Then
            n = 0
        End If

        condition = car = "B" Or car = "1"
        If condition Then
            n = 1
        End If
        condition = car = "C" Or car = "2"
        If condition Then
            n = 2
        End If
        condition = car = "D" Or car = "3"
        If condition Then
            n = 3
        End If
        condition = car = "E" Or car = "4"
        If condition Then
            n = 4
        End If
        condition = car = "F" Or car = "5"
        If condition Then
            n = 5
        End If
        condition = car = "G" Or car = "6"
        If condition Then
            n = 6
        End If
        condition = car = "H" Or car = "7"
        If condition Then
            n = 7
        End If
        condition = car = "I" Or car = "8"
        If condition Then
            n = 8
        End If
        condition = car = "J" Or car = "9"
        If condition Then
            n = 9
        End If
        condition = car = "K"
        If condition Then
            n = 10
        End If
        condition = car = "L"
        If condition Then
            n = 11
        End If

        condition = car = "M"
        If condition Then
            n = 12
        End If
        condition = car = "N"
        If condition Then
            n = 13
        End If
        condition = car = "O"
        If condition Then
            n = 14
        End If
        condition = car = "P"
        If condition Then
            n = 15
        End If
        condition = car = "Q"
        If condition Then
            n = 16
        End If
        condition = car = "R"
        If condition Then
            n = 17
        End If
        condition = car = "S"
        If condition Then
            n = 18
        End If
        condition = car = "T"
        If condition Then
            n = 19
        End If
        condition = car = "U"
        If condition Then
            n = 20
        End If
        condition = car = "V"
        If condition Then
            n = 21
        End If
        condition = car = "W"
        If condition Then
            n = 22
        End If
        condition = car = "X"
        If condition Then
            n = 23
        End If
        condition = car = "Y"
        If condition Then
            n = 24
        End If
        ' Z gives 25, the largest value here. With seven even positions, npa can be at most 175.
        condition = car = "Z"
        If condition Then
            n = 25

        End If
    End Sub

End Module
