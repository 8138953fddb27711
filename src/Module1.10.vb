' Builds a text cash report in Resocont.ListBox1 from PrimaNota movement rows, either for every
' group read from GruppoMov or for the one group named in vocex. A first pass adds each row's
' amount into module-level arrays indexed by group position (nvt) and by a slot per distinct
' Movimento code within that group (nnt). A second pass, from Visualizza onward, turns those
' arrays into fixed-width lines with per-group and grand totals. GoTo labels join the passes:
' single-group mode jumps into the read loop at vociSING and leaves it through Visualizza. When
' LannoA is "SI", rows come through ConnessioneP instead of Connessione.
Imports System.Data.OleDb
Partial Module Module1
    Public Sub resoconto_gruppi()
        ' Closing first lets the later Open calls succeed, because an OleDbConnection that is
        ' already open raises an error when opened again.
        Connessione.Close()

        Resocont.TextBox19.Text = ""

        Totale = 0
        ' Sums ImportoMov of every row whose Movimento is "0043" and shows it in TextBox19; these
        ' rows still count as entries or exits like any other row.
        Dim Deposit As Double = 0
        Dim Indice As Object
        Resocont.ListBox1.Items.Clear()
        ANNOPRE.ListBox1.Items.Clear()
        ANNOPRE.Visible = False
        AnnoQue.ListBox1.Items.Clear()
        AnnoQue.Visible = False

        RigA = 1
        nvt = 0
        nnt = 0
        nmt = 0
        nv = 1
        nn = 1
        nm = 1
        Dip = 1
        nc = 1
        ve = 1
        vu = 1
        TotaleEntrate = 0
        TotaleUscite = 0
        ' Positions used below start at 1, and 1000 is the range cleared here for the
        ' one-dimensional arrays.
        For Pos As Integer = 1 To 1000
            DifferenzaP(Pos) = 0
            ImPentr(Pos) = 0
            ImpUscit(P) = 0
        Next Pos
        ' Clears the grid of totals; the first index is the group position and the second is the
        ' slot of a Movimento code within that group.
        For v As Integer = 1 To 1000
            For Col As Integer = 1 To 1000
                UsciTot(v, Col) = 0
                EntrTot(v, Col) = 0

            Next Col
        Next v

        ' ANNOCORR filters AnnoGestione as CStr(Val(...)), so surrounding text is dropped: "
        ' 12abc" is sent as "12".
        ANNOCORR = Resocont.TextBox2.Text
        TotaleEntrateP = 0
        TotaleUsciteP = 0
        '-------- Raccolta Dati del resoconto di cassa del  PRECEDENTE anno di gestione
        '-------- LannoA = attivazione del check box del resoconto Confronto anno di gestione
        If LannoA = "SI" Then
            ' With the comparison option on, the archive file named after ANNOCORR is opened
            ' through apreconnessioneP, and movement rows are later read from ConnessioneP.
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            apreconnessioneP()
        End If

        '-------- Raccolta Dati del resoconto di cassa del ANNO CORRENTE
        '-------- SE   AZIONE = SINGOLO GRUPPO
        If Azione = "SINGOLO GRUPPO" Then
            ' The first three characters of vocex are the group code, and its numeric value
            ' becomes the array position. For example, vocex "007 ..." gives CODICE "007" and nvt
            ' 7.
            CODICE = Left(vocex, 3)
            nvt = Val(CODICE)
            nnt = 0
            nmt = 0
            nt = 0
            ' Enters the read loop body directly, so voci and CodGr stay unset for this position.
            ' The display therefore takes the name from vocex and skips the code line.
            GoTo vociSING
        End If
        Dim comando As New OleDbCommand("SELECT * From GruppoMov")
        Connessione.Open()
        comando.Connection = Connessione
        rst = comando.ExecuteReader
        '-------- Se  AZIONE = TUTTI GLI EVENTI
        While rst.Read = True
            CodGrupMov = rst("CodiceGruppo")
            DescGrupMov = rst("DescrizioneGruppo")
            ' Each GruppoMov row takes the next position, and the slot counters restart for every
            ' group.
            nvt = nvt + 1
            nnt = 0
            nmt = 0
            nt = 0
            voci(nvt) = DescGrupMov
            CodGr(nvt) = CodGrupMov
            CODICE = CodGrupMov
vociSING:
            TotaleEn(nvt) = 0
            TotaleUs(nvt) = 0
            DifferenzaP(nvt) = 0
            nnv(nvt) = 0
            ' The previous-year query runs on ConnessioneP, which is closed and reopened for each
            ' group; GoTo A skips the Connessione query.
            If LannoA = "SI" Then
                Dim comando1 As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.CodiceGruppo=? and PrimaNota.AnnoGestione=? and PrimaNota.DocumentoMov<>'Vers.Cont.'")
                comando1.Parameters.AddWithValue("@CodiceGruppo", Trim(CODICE))
                comando1.Parameters.AddWithValue("@AnnoGestione", CStr(Val(ANNOCORR)))
                ConnessioneP.Close()
                ConnessioneP.Open()
                comando1.Connection = ConnessioneP
                rst1 = comando1.ExecuteReader
                GoTo A
            End If


            ' Only in single-group mode is Connessione cycled here. In all-groups mode it stays
            ' open while rst is still reading GruppoMov.
            If Azione = "SINGOLO GRUPPO" Then
                Connessione.Close()
            End If
            Dim comando1d As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.CodiceGruppo=? and PrimaNota.AnnoGestione=? and PrimaNota.DocumentoMov<>'Vers.Cont.'")
            comando1d.Parameters.AddWithValue("@CodiceGruppo", Trim(CODICE))
            comando1d.Parameters.AddWithValue("@AnnoGestione", CStr(Val(ANNOCORR)))

            If Azione = "SINGOLO GRUPPO" Then
                Connessione.Open()
            End If

            comando1d.Connection = Connessione
            rst1 = comando1d.ExecuteReader
' Counts every row read in nmt, including rows that are skipped afterwards.
A:          While rst1.Read = True
                nmt = nmt + 1
                CodSocMov = rst1("CodiceSocioMov")
                Movim = rst1("Movimento")
                ImMov = (rst1("ImportoMov"))
                MotMov = rst1("MotivoMov")
                DaMov = rst1("DataMov")
                docMov = rst1("DocumentoMov")


                TipMov = rst1("TipoMov")
                NumAss = rst1("NumeroAssegno")
                AnnoGest = rst1("AnnoGestione")
                CodGrup = rst1("CodiceGruppo")
                DescrizDoc = rst1("Documento")
                If Movim = "0043" Then
                    Deposit = Deposit + ImMov
                    Resocont.TextBox19.Text = Deposit
                End If
                ImPentr(nmt) = 0
                ImpUscit(nmt) = 0
                nc = Val(CodGrup)
                ' lun selects the last character of TipMov: "XE" gives lun 2 and "E". TipMov must
                ' not be empty, because Mid with start 0 raises an error.
                lun = Len(TipMov)
                ' Rows count only when the numeric value of their CodiceGruppo equals the group's
                ' code, whatever the group's position in GruppoMov read order.
                If Val(nc) <> Val(CODICE) Then
                    GoTo Nopermovimento1
                End If
                ' Looks for the row's Movimento among the group's slots. nmt is never less than
                ' nt, so every assigned slot is searched. For codes "0010", "0020", "0010" the
                ' slots are 1, 2, 1 and nt ends at 2.
                For P = 1 To nmt

                    If CdMovimento(nvt, P) = Movim Then
                        nnt = P
                        If Val(nt) < Val(P) Then
                            nt = P
                        End If
                        GoTo Tes
                    End If

                Next P
                ' An unseen code gets the next free slot, and the code is recorded there for later
                ' lookups.
                nt = nt + 1
                nnt = (nt)
                CdMovimento(nvt, nnt) = Movim

' Empty or non-numeric cells become 0 before amounts are added to them.
Tes:            If Val(EntrTot(nvt, nnt)) = 0 Then
                    EntrTot(nvt, nnt) = 0
                End If
                If Val(UsciTot(nvt, nnt)) = 0 Then
                    UsciTot(nvt, nnt) = 0
                End If
                ' The slot's label is the MotivoMov of the last row read with that code.
                NotePre(nvt, nnt) = MotMov

                ' A trailing "E" adds to the group, slot and running Totale; a trailing "U" adds
                ' to the exit sums and subtracts from Totale. Entries of 100 and an exit of 30
                ' give Totale 70. Any other letter adds nothing.
                If Mid(TipMov, lun, 1) = "E" Then
                    ImPentr(nvt) = ImMov
                    ImPentr(nvt) = Replace(ImPentr(nvt), ".", "")
                    TotaleEn(nvt) = TotaleEn(nvt) + ImMov
                    EntrTot(nvt, nnt) = EntrTot(nvt, nnt) + ImMov
                    Totale = Totale + ImMov
                End If
                If Mid(TipMov, lun, 1) = "U" Then
                    ImpUscit(nvt) = ImMov
                    ImpUscit(nvt) = Replace(ImpUscit(nvt), ".", "")
                    TotaleUs(nvt) = TotaleUs(nvt) + ImMov
                    UsciTot(nvt, nnt) = UsciTot(nvt, nnt) + ImMov
                    Totale = Totale - ImMov
                End If

Nopermovimento1:
                B = B + 1
                ' nnv records how many slots the group uses, and the display loop uses it as its
                ' bound.
                nnv(nvt) = nt

            End While

            B = 0
            '----- Tutte le voci degli eventi sono state elaborate in questa condizione
            If Azione = "SINGOLO GRUPPO" Then
                ' A single group with no amounts gets five blank lines and a notice, and MoviAttiv
                ' is set to "KO". The sub then returns before any display.
                If Val(TotaleEn(nvt)) = 0 And Val(TotaleUs(nvt)) = 0 Then
                    w = ""
                    For Vuota As Integer = 1 To 5
                        Resocont.ListBox1.Items.Add(w)
                    Next Vuota
                    w = " ------ < NESSUN  MOVIMENTO PER QUESTA ATTIVITA' > ------ "
                    Resocont.ListBox1.Items.Add(w)
                    MoviAttiv = "KO"
                    Exit Sub
                End If
                GoTo Visualizza
            End If
        End While
        If LannoA = "SI" Then
            ConnessioneP.Close()
        End If
        '------- Fine del trasferimento della prima nota in database -----------


        '---------------------------  Visualizzazione del resoconto --------------------------------------

Visualizza:
        Resocont.ListBox1.Items.Clear()

        w = "                                   RESOCONTO CASSA"

        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        If Azione = "SINGOLO GRUPPO" Then
            j = nvt
            DescGr(j) = vocex
            ' Pads the name to 39 characters so the ENTRATE and USCITE headings line up with the
            ' rows below.
            While Len(DescGr(j)) < 39
                DescGr(j) = DescGr(j) & " "
            End While
            w = "      SINGOLO EVENTO  " & DescGr(j) & "*   ENTRATE  *    USCITE   "
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
            w = "----------------------------------------------------------------------------------------------------"
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
            ' Shows only position nvt, entering the per-group display with j already set.
            GoTo TOT
        End If

        w = "      TUTTI GLI EVENTI                                       *   ENTRATE  *    USCITE   "
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "----------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        j = 1
TOT:
        ' Groups with both totals at zero print nothing. In single-group mode this means going
        ' straight to T12.
        If Val(TotaleEn(j)) = 0 And Val(TotaleUs(j)) = 0 Then
            If Azione = "SINGOLO GRUPPO" Then
                GoTo T12
            End If
            GoTo Nopermovimento50a
        End If
        If CodGr(j) <> "" Then
            Resocont.ListBox1.Items.Add(CodGr(j) & " - " & voci(j))
            RigA = RigA + 1
        End If

        B = nnv(j)
        ' Slots where both sums are zero are not printed.
        For Indice = 1 To B
            If Val(EntrTot(j, Indice)) = 0 And Val(UsciTot(j, Indice)) = 0 Then
                GoTo nonvis
            End If
            cifra = EntrTot(j, Indice)
            ' The arrays are overwritten with text: 1234.5 becomes "1,234.50" under a culture
            ' using those separators, then is left-padded to 10 characters. Later reads of these
            ' cells see strings, not numbers.
            EntrTot(j, Indice) = Format(cifra, "##,##0.00")

            cifra = UsciTot(j, Indice)
            UsciTot(j, Indice) = Format(cifra, "##,##0.00")
            While Len(EntrTot(j, Indice)) < 10
                EntrTot(j, Indice) = " " & EntrTot(j, Indice)
            End While
            While Len(UsciTot(j, Indice)) < 10
                UsciTot(j, Indice) = " " & UsciTot(j, Indice)
            End While
            ' Right-pads the label to 50 characters so the amount columns align.
            While Len(NotePre(j, Indice)) < 50
                NotePre(j, Indice) = NotePre(j, Indice) + " "
            End While
            If CSng(EntrTot(j, Indice)) = 0 And CSng(UsciTot(j, Indice)) = 0 Then
                GoTo Nopermovimento50a
            End If

            w = "          " & NotePre(j, Indice) & " * " & EntrTot(j, Indice) & " * " & UsciTot(j, Indice)
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
nonvis:
        Next Indice


        ' The difference must be taken before the two totals below are replaced by formatted text.
        diffVoce = TotaleEn(j) - TotaleUs(j)

        cifra = diffVoce
        diffVoce = Format(cifra, "##,##0.00")
        cifra = TotaleEn(j)
        TotaleEn(j) = Format(cifra, "##,##0.00")
        cifra = TotaleUs(j)
        TotaleUs(j) = Format(cifra, "##,##0.00")
        While Len(TotaleEn(j)) < 10
            TotaleEn(j) = " " & TotaleEn(j)
        End While
        While Len(TotaleUs(j)) < 10
            TotaleUs(j) = " " & TotaleUs(j)
        End While
        w = "                                                        ---------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

        ' Pads the difference to 9 characters to keep the totals line aligned.
        While Len(diffVoce) < 9
            diffVoce = " " & diffVoce
        End While

        w = "              TOTALE  (Diff. " & diffVoce & ")                      * " & TotaleEn(j) & " * " & TotaleUs(j)

        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "----------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        If Azione = "SINGOLO GRUPPO" Then
            GoTo T12
        End If

        ' A total that is no number is reset to "0" before being added to the grand totals.
        If Not IsNumeric(TotaleEn(j)) Then TotaleEn(j) = "0"
        ' Grand totals are only reached in all-groups mode, because single-group mode jumps to T12
        ' just above.
        TotaleEntrate = TotaleEntrate + TotaleEn(j)
        If Not IsNumeric(TotaleUs(j)) Then TotaleUs(j) = "0"
        TotaleUscite = TotaleUscite + TotaleUs(j)

Nopermovimento50a:
        ' Moves to the next group position and repeats the display for positions 1 to nvt.
        j = j + 1
        If j <= nvt Then

            GoTo TOT

        End If
        ' The grand totals get the same format and 10-character width as the group totals.
        cifra = TotaleEntrate
        TotaleEntrate = Format(cifra, "##,##0.00")
        cifra = TotaleUscite
        TotaleUscite = Format(cifra, "##,##0.00")
        While Len(TotaleEntrate) < 10
            TotaleEntrate = " " & TotaleEntrate
        End While
        While Len(TotaleUscite) < 10
            TotaleUscite = " " & TotaleUscite
        End While
        w = "                                                        ---------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "              TOTALE   GENERALE                             * " & TotaleEntrate & " * " & TotaleUscite


        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

T12:
        ' RigA started at 1 and grew by one for each line added, so Label3 shows that count plus
        ' one. TextBox3 gets the group position count, or the single group's code, and TextBox4
        ' gets the last slot used.
        Resocont.Label3.Text = RigA
        Resocont.TextBox3.Text = nvt
        Resocont.TextBox4.Text = nnt
        If LannoA = "SI" Then
            ConnessioneP.Close()
        End If
        Connessione.Close()
    End Sub

End Module
