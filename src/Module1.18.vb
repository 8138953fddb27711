' Builds a month-by-month income and expense report for the year typed in Resocont.TextBox2 and
' writes it as fixed-width text rows into Resocont.ListBox1. Unless LannoA is "SI", a first pass
' walks VoceMov, then noteprest, then PrimaNota rows from earlier years to get the carried-over
' balance. A second pass reads every PrimaNota row of the chosen year and adds each amount into
' module-level EntrTot and UsciTot, with a row per month and a column per payment document. Then
' it formats those cells, the column totals and a footer of balances. caricamesi runs before the
' reads, and conteggi_CC runs before Cassa and TextBox11 are read.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Data.OleDb
Imports System.Text.RegularExpressions 'importata per la funzione SPLIT in cerca_ret.vb (serve come separatore di stringa)

Partial Module Module1

    ''' <summary>
    ''' Most working state lives in module-level variables shared with other routines, so they are
    ''' all reset here before anything is added. Otherwise a second run would add onto the totals of
    ''' the first.
    ''' </summary>
    Public Sub resoconto_mese() ''FUNZIONE UNICA PASSATO E PRESENTE
        Dim entramese2(30, 1000) As String
        Dim entramese3(100, 1000) As String
        ' Column totals for the income columns 1 to 3. usciemese holds the expense columns 4 to 6
        ' under the same column numbers.
        Dim entramese(1000) As String ''PASS
        Dim usciemese(1000) As String ''PASS
        Dim residuomese(1000) As String
        ' Slots 0 to 13 are used: 0 is the previous year, 1 to 12 are the months and 13 is the
        ' next year.
        Dim liguidita(15) As String
        ' Carried-over balance from earlier years. It is printed as the residue of row 0 and added
        ' to the grand total in TextBox1.
        Dim RESIDUOAPPAS1 As Double = 0 ''PASS
        Dim PEN As Double
        Dim PUS As Double
        Dim d As Object
        Dim rstP As OleDbCommand
        Dim rstP1 As OleDbCommand
        Dim rstP2 As OleDbCommand
        Dim rstMov As Object
        Dim I As Integer
        Dim col As Integer
        Dim rig As Integer
        Dim Totale As Double

        ''DA VERIFICARE NON RICORDO PERCHE'
        Totale = 0

        Resocont.ListBox1.Items.Clear()
        ANNOPRE.ListBox1.Items.Clear()
        ANNOPRE.Visible = False
        AnnoQue.ListBox1.Items.Clear()
        AnnoQue.Visible = False
        ''
        ''VIENE USATO PER CORREGGERE OGNI VOLTA UNA STAMPA ERRATA
        RigA = 1

        nvt = 0
        nnt = 0
        nmt = 0
        ''
        ''RIPRENDI CONTEGGI A ZERO
        d = 0
        CBanca = 0
        residuo = 0
        ResiduoP = 0

        nv = 1
        nn = 1
        nm = 1
        Dip = 1 '' mi serve per creare l' array delle scadenze
        nc = 1
        ve = 1
        vu = 1


        TotaleEntrate = 0
        TotaleUscite = 0
        ResiduoTotale = 0
        ''
        '' per contare i gruppi
        P = 1
        ' Clears slots 1 to 100 of the per-group arrays. Slot 0 of these arrays is not touched
        ' here.
        Do Until P > 100

            entramese(P) = 0
            usciemese(P) = 0
            DifferenzaP(P) = 0
            ImPentr(P) = 0
            ImpUscit(P) = 0

            P = P + 1
        Loop

        ' Clears rows 0 to 100 and columns 1 to 1000 of both total tables, so no figure from an
        ' earlier run survives.
        P = 0
        Do Until P > 100
            For a = 1 To 1000 '' nel senso che se ci sono 10 voci di spesa e 20 tipi di pagamento
                UsciTot(P, a) = 0
                EntrTot(P, a) = 0
            Next a
            P += 1
        Loop

        '''''''''''chiamata a subroutine caricamesiVAR PER ASSEGNARE I QUATTRO DATESERIAL
        Call caricamesi()

        ' nvt is still 0 here, so only the previous-year row is cleared.
        residuomese(nvt) = 0
        liguidita(nvt) = 0
        ResidMese(nvt) = 0

        ANNOCORR = Resocont.TextBox2.Text
        PEN = 0
        PUS = 0
        cifra = 0
        ' Closed first so that the Else branch can call Open. Opening an already open
        ' OleDbConnection throws.
        Connessione.Close()
        ''''''''''''POSSO AFFERMARE CHE NNT è IL NUMERO DELLE SOTTOVOCI E NVT E' IL CONTATORE DEL PRINCIPALE

        'altra modifica importata per leggere l'archivio anno precedente
        If LannoA = "SI" Then
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"

            apreconnessioneP()

        Else

            Dim rst0 As OleDbCommand
            rst0 = New OleDbCommand("SELECT * From VoceMov")
            Connessione.Open()

            rst0.Connection = Connessione
            rst = rst0.ExecuteReader

            ' Three nested readers run on the same connection: each cost item, then each note
            ' linked to it, then that note's older movements.
            Do While rst.Read() = True

                nvt = nvt + 1
                nnt = 1

                nmt = 1
                Voce = rst.Item("VoceCostoMov")
                voci(nvt) = Voce
                TotaleEn(nvt) = 0
                TotaleUs(nvt) = 0
                DifferenzaP(nvt) = 0
                nnv(nvt) = 0
                EntrTot(nvt, nnt) = 0
                UsciTot(nvt, nnt) = 0

                rstP = New OleDbCommand("SELECT * From noteprest Where noteprest.VoceCostoPrest=?")
                rstP.Parameters.AddWithValue("?", Trim(Voce))

                rstP.Connection = Connessione
                rst1 = rstP.ExecuteReader

                Do While rst1.Read() = True

                    ' nnt counts the notes under the current item and is restarted at 1 for each
                    ' item.
                    nnt = nnt + (1) ''qui metto il valore letto dal prossimo movimento di ordine 2 tipo negozio

                    nmt = 1
                    NumePre = rst1.Item("CodicePrest")
                    NotaPre = rst1.Item("Notaprest")
                    VoceCosti = rst1.Item("VoceCostoPrest")

                    TipoPre = rst1.Item("Movimento")

                    CODICE = NumePre
                    ' The year is spliced into the SQL as a quoted literal, while the movement
                    ' code goes in as a parameter. Cash deposits are left out of the carry-over.
                    rstP1 = New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione<'" & Val(ANNOCORR) & "' and PrimaNota.DocumentoMov<>'Vers.Cont.'")
                    rstP1.Parameters.AddWithValue("?", Trim(CODICE))

                    rstP1.Connection = Connessione
                    rst2 = rstP1.ExecuteReader

                    ' PEN and PUS are never reset inside the loops, so they accumulate over all
                    ' items and notes. For example, PEN 1500 and PUS 400 leave cifra at 1100.
                    Do While rst2.Read()

                        nmt = nmt + 1
                        CodSocMov = rst2("CodiceSocioMov")
                        Movim = rst2("Movimento")
                        ImMov = rst2("ImportoMov")
                        MotMov = rst2("MotivoMov")
                        DaMov = rst2("DataMov")

                        docMov = rst2("DocumentoMov")
                        TipMov = rst2("TipoMov")
                        NumAss = rst2("NumeroAssegno")
                        AnnoGest = rst2("AnnoGestione")
                        CodGrup = rst2("CodiceGruppo")
                        DescrizDoc = rst2("Documento")
                        lun = Len(TipMov)

                        ImPentr(nmt) = 0
                        ImpUscit(nmt) = 0
                        ImMov = CSng(ImMov)

                        ' Only the last character of TipMov decides the direction: "E" counts as
                        ' income, "U" as expense, and anything else adds nothing. If TipMov is
                        ' empty, lun is 0 and Mid throws, because its start must be at least 1.
                        If Mid(TipMov, lun, 1) = "E" Then ''cioe se e' il tipo di movimento di entrata
                            ImPentr(nmt) = ImMov
                            DifferenzaP(nvt) = DifferenzaP(nvt) + ImPentr(nmt)

                            EntrTot(nvt, nvt) = EntrTot(nvt, nvt) + ImMov
                            PEN = PEN + ImMov

                        End If

                        If Mid(TipMov, lun, 1) = "U" Then ''cioè se è il tipo di movimento di uscita

                            ImpUscit(nmt) = ImMov
                            DifferenzaP(nvt) = DifferenzaP(nvt) - ImpUscit(nmt)

                            UsciTot(nvt, nvt) = UsciTot(nvt, nvt) + ImMov
                            PUS = PUS + ImMov

                        End If

                        cifra = CSng(PEN - PUS)

                        ' Goes through the two-decimal formatted string, so the Double gets back
                        ' the amount rounded to cents.
                        RESIDUOAPPAS1 = Format((cifra), "##,##0.00")

                    Loop
                    rst2.Close()

                Loop ''nmt
                rst1.Close()

            Loop

            ' cifra now holds the final PEN minus PUS, which is shown in the footer as RESIDUO
            ' A.P.
            ResiduoP = Format((cifra), "##,##0.00")
            Resocont.TextBox12.Text = Format((cifra), "##,##0.00")
            TotaleEntrate = 0
            TotaleUscite = 0
            ' The check clears only ResiduoP and the slots of the voci read above. RESIDUOAPPAS1
            ' keeps the carry-over, which is still added to the grand total and shown on row 0.
            If Resocont.CheckBox1.Checked = True Then

                ResiduoP = 0
                For I = 1 To nvt

                    DifferenzaP(I) = 0
                    ImPentr(I) = 0
                    ImpUscit(I) = 0
                Next I

            End If

            ANNOCORR = Resocont.TextBox2.Text

        End If
        '''''Azzeramento Tabella Totali

        For col = 1 To 6

            entramese(col) = 0
            usciemese(col) = 0

            For rig = 0 To 14

                EntrTot(rig, col) = 0
                UsciTot(rig, col) = 0

            Next rig
        Next col

        ' Archive mode reads from ConnessioneP. Otherwise Connessione is closed and reopened,
        ' because the carry-over readers are done with it.
        If LannoA = "SI" Then

            rstP2 = New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione='" & Val(ANNOCORR) & "'")
            ConnessioneP.Open()
            rstP2.Connection = ConnessioneP
            rstMov = rstP2.ExecuteReader

        Else

            Connessione.Close()

            Dim rstP3 As OleDbCommand
            rstP3 = New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione='" & Val(ANNOCORR) & "'")
            Connessione.Open()
            rstP3.Connection = Connessione
            rstMov = rstP3.ExecuteReader

        End If


        Do While rstMov.Read()

            ' nmt keeps counting on from the carry-over pass and is not used as an index in this
            ' loop.
            nmt = nmt + 1
            CodSocMov = rstMov("CodiceSocioMov")
            Movim = rstMov("Movimento")
            ImMov = rstMov("ImportoMov")
            MotMov = rstMov("MotivoMov")
            DaMov = rstMov("DataMov")
            docMov = rstMov("DocumentoMov")
            TipMov = rstMov("TipoMov")
            NumAss = rstMov("NumeroAssegno")
            AnnoGest = rstMov("AnnoGestione")
            CodGrup = rstMov("CodiceGruppo")

            DescrizDoc = rstMov("Documento")
            lun = Len(TipMov)

            If docMov = "Vers.Cont." Then
                a = a
            End If

            ' The month comes from characters 4 and 5 of the date text, so "15/03/2024" goes to
            ' row 3. A date whose year is one before or one after ANNOCORR is moved to row 0 or
            ' row 13.
            nvt = Val(Mid(DaMov, 4, 2))


            ' ANNOCORR is text, so the arithmetic relies on implicit conversion. With "2024", a
            ' date ending in 2023 lands in row 0 and one ending in 2025 lands in row 13.
            annorif = ANNOCORR - 1
            If Val(Right(DaMov, 4)) = Val(annorif) Then
                nvt = 0
            End If

            annorif = ANNOCORR + 1

            If Val(Right(DaMov, 4)) = Val(annorif) Then
                nvt = 13
            End If


            ' An amount that is no number is replaced by "0", so the sums below add nothing for it.
            If Not IsNumeric(ImMov) Then
                ImMov = "0"
            End If


            ' Income is split by document: Contanti goes to column 1, Bonifico to column 2 and
            ' Vers.Cont. to column 3. Any other document still changes Totale but no column.
            If Mid(TipMov, lun, 1) = "E" Then ''cioe se e' il tipo di movimento di entrata

                Totale = Totale + ImMov
                If docMov = "Contanti" Then
                    entramese(1) = CSng(entramese(1)) + CSng(ImMov)
                    EntrTot(nvt, 1) = EntrTot(nvt, 1) + CSng(ImMov)


                ElseIf docMov = "Bonifico" Then


                    entramese(2) = CSng(entramese(2)) + CSng(ImMov)
                    EntrTot(nvt, 2) = EntrTot(nvt, 2) + CSng(ImMov)


                ElseIf docMov = "Vers.Cont." Then

                    entramese(3) = CSng(entramese(3)) + CSng(ImMov)
                    EntrTot(nvt, 3) = EntrTot(nvt, 3) + CSng(ImMov)

                End If

            End If


            ' Expenses go to Contanti in column 4, Bonifico or Carta Credito in column 5 and
            ' Assegno in column 6. An outgoing Vers.Cont. goes to income column 4, which the table
            ' does not print.
            If Mid(TipMov, lun, 1) = "U" Then ''cioè se è il tipo di movimento di uscita

                Totale = Totale - ImMov
                If docMov = "Contanti" Then

                    usciemese(4) = CSng(usciemese(4)) + CSng(ImMov)
                    UsciTot(nvt, 4) = UsciTot(nvt, 4) + CSng(ImMov)


                ElseIf docMov = "Bonifico" Or docMov = "Carta Credito" Then


                    usciemese(5) = CSng(usciemese(5)) + CSng(ImMov)
                    UsciTot(nvt, 5) = UsciTot(nvt, 5) + CSng(ImMov)

                ElseIf docMov = "Assegno" Then

                    usciemese(6) = CSng(usciemese(6)) + CSng(ImMov)
                    UsciTot(nvt, 6) = UsciTot(nvt, 6) + CSng(ImMov)

                ElseIf docMov = "Vers.Cont." Then

                    entramese(4) = CSng(entramese(4)) + CSng(ImMov)
                    EntrTot(nvt, 4) = EntrTot(nvt, 4) + CSng(ImMov)


                Else

                End If


            Else

            End If

            ' Cash residue is cash in, minus deposits, minus cash out. Bank liquidity is transfers
            ' in plus deposits, minus transfers, card payments and cheques out. For example,
            ' 500−200−100 = 200 and 300+200−150 = 350 give 550. The print loop recomputes these
            ' for every row.
            residuomese(nvt) = EntrTot(nvt, 1) - EntrTot(nvt, 3) - UsciTot(nvt, 4)
            liguidita(nvt) = EntrTot(nvt, 2) + EntrTot(nvt, 3) - (UsciTot(nvt, 5) + UsciTot(nvt, 6))
            ResidMese(nvt) = residuomese(nvt) + liguidita(nvt)

            B = B + 1 '' C'e' movimento allora conteggio TRUE

        Loop

        ' Totale is the net of the current year only. TextBox1 then shows it plus the carry-over.
        cifra = Totale

        Resocont.TextBox13.Text = Format((cifra), "##,##0.00")


        cifra = CSng(Totale + RESIDUOAPPAS1)


        Resocont.TextBox1.Text = Format((cifra), "##,##0.00")


        residuo = Format((cifra), "##,##0.00")

        ' conteggi_CC must run before Cassa is read. The following subtraction converts the
        ' TextBox1 and TextBox11 text back to numbers.
        conteggi_CC()


        CBanca = CSng(Cassa)

        cifra = CSng(Resocont.TextBox1.Text - Resocont.TextBox11.Text)


        Resocont.TextBox10.Text = Format((cifra), "##,##0.00")
        d = Format((cifra), "##,##0.00")


        Resocont.ListBox1.Items.Clear()

        w = "                                   RESOCONTO PER MENSE - ANNO / " & ANNOCORR

        Resocont.ListBox1.Items.Add(w)

        RigA = RigA + 1

        w = "_________________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "|     MESE    |                  ENTRATE             |                  USCITE              |  RESIDUO   |"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        w = "|             |  CONTANTI  |  BONIFICI  | VERSAMENT  |  CONTANTI  |  BONIFICI  | ASSEGNI    | LIGUIDITA' |"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "_________________________________________________________________________________________________________"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        ' Row 0 does not show its computed residue. It shows the carry-over RESIDUOAPPAS1 instead,
        ' so movements dated in the previous year affect only that row's columns.
        For j = 0 To 13

            residuomese(j) = Val(EntrTot(j, 1)) - Val(EntrTot(j, 3)) - Val(UsciTot(j, 4)) 'solo per la disponibilita reale l' assegnare

            '', mentre RESIDUOmese e' del dare mentre la liguidita' è del avere

            liguidita(j) = Val(EntrTot(j, 2)) + Val(EntrTot(j, 3)) - (Val(UsciTot(j, 5)) + Val(UsciTot(j, 6)))


            ResidMese(j) = CSng(residuomese(j)) + CSng(liguidita(j))


            If j = 0 Then
                cifra = RESIDUOAPPAS1
            End If

            If j > 0 Then
                cifra = CSng(ResidMese(j))

            End If
            ' Each value is formatted with two decimals and left-padded to 10 characters so the
            ' columns line up. Longer values are not cut, and they push the row out of alignment.
            ResidMese(j) = Format((cifra), "##,##0.00")

            Do Until Len(ResidMese(j)) >= 10
                ResidMese(j) = " " & ResidMese(j)
            Loop

            ' The cells turn from numbers into padded strings here, which is why each row is
            ' formatted once only. The month name is padded on the right, so it stays
            ' left-aligned.
            k = 1
            Do

                cifra = CSng(EntrTot(j, k))

                EntrTot(j, k) = Format((cifra), "##,##0.00")
                cifra = CSng(UsciTot(j, k))


                UsciTot(j, k) = Format((cifra), "##,##0.00")

                Do Until Len(EntrTot(j, k)) >= 10
                    EntrTot(j, k) = " " & EntrTot(j, k)
                Loop

                Do Until Len(UsciTot(j, k)) >= 10
                    UsciTot(j, k) = " " & UsciTot(j, k)
                Loop

                Do Until Len(nmese(j)) >= 10
                    nmese(j) = nmese(j) & " "
                Loop

                k = k + 1
            Loop Until k > 6

            w = "|  " & nmese(j) & " | " & EntrTot(j, 1) & " | " & EntrTot(j, 2) & " | " & EntrTot(j, 3) & " | " & UsciTot(j, 4) & " | " & UsciTot(j, 5) & " | " & UsciTot(j, 6) & " | " & ResidMese(j) & " |"


            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1

            ' ResiduoTotale adds up the formatted residues as printed, including the carry-over on
            ' row 0. The text is converted back to a number for the addition.
            ResiduoTotale = ResiduoTotale + ResidMese(j)
            w = "---------------------------------------------------------------------------------------------------------"
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1


        Next

        ' The totals row formats the income totals 1 to 3 and then the expense totals 4 to 6,
        ' matching the table's columns.
        j = 1
        Do


            cifra = CSng(entramese(j))

            entramese(j) = Format((cifra), "##,##0.00")
            Do Until Len(entramese(j)) >= 10
                entramese(j) = " " & entramese(j)
            Loop

            j = j + 1

        Loop Until j > 3

        j = 4
        Do
            cifra = CSng(usciemese(j))

            usciemese(j) = Format((cifra), "##,##0.00")
            Do Until Len(usciemese(j)) >= 10
                usciemese(j) = " " & usciemese(j)
            Loop

            j = j + 1

        Loop Until j > 6

        cifra = CSng(ResiduoTotale)

        ResiduoTotale = Format((cifra), "##,##0.00")

        w = "| TOTALI      | " & entramese(1) & " | " & entramese(2) & " | " & entramese(3) & " | " & usciemese(4) & " | " & usciemese(5) & " | " & usciemese(6) & " |  " & ResiduoTotale & " |"

        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "_________________________________________________________________________________________________________"

        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        ' The four footer figures are the carry-over, the liquidity left after TextBox11, the
        ' account balance from Cassa and the overall residue. Each is padded to 10 characters like
        ' the table cells.
        cifra = CSng(ResiduoP)

        ResiduoP = Format((cifra), "##,##0.00")
        Do Until Len(ResiduoP) >= 10
            ResiduoP = " " & ResiduoP
        Loop

        cifra = CSng(d)

        d = Format((cifra), "##,##0.00")


        cifra = CSng(CBanca)

        CBanca = Format((cifra), "##,##0.00")

        cifra = CSng(residuo)

        residuo = Format((cifra), "##,##0.00")

        Do Until Len(d) >= 10
            d = " " & d
        Loop

        Do Until Len(CBanca) >= 10
            CBanca = " " & CBanca
        Loop

        Do Until Len(residuo) >= 10
            residuo = " " & residuo
        Loop

        w = "| RESIDUO A.P.    | " & ResiduoP & " | "

        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        w = "| LIGUIDITA'      | " & d & " | "
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        w = "| CONTO CORRENTE  | " & CBanca & " | "
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1


        w = "| TOTALE-RESIDUO  | " & residuo & " | "

        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "_______________________________|"

        Resocont.ListBox1.Items.Add(w)

        RigA = RigA + 1


        ' TextBox3 shows the month row of the last movement read, or the item count if no movement
        ' was read. TextBox4 shows the note count of the last item.
        Resocont.Label3.Text = RigA
        Resocont.TextBox3.Text = nvt
        Resocont.TextBox4.Text = nnt
    End Sub

End Module
