' Builds the yearly cash report for the year typed in Resocont.TextBox2 into Resocont.ListBox1,
' with summary boxes for the residual, the year's liquidity, the cash total and the
' cash-minus-bank difference. It makes two passes over the same nesting: each VoceMov row (voce),
' then its noteprest rows matched on VoceCostoPrest, then the PrimaNota rows matched on each
' note's code. The first pass sums movements of earlier years into DifferenzaP and the overall
' residual RESID. The second pass sums the chosen year's movements into EntrTot/UsciTot per voce
' and note. Module-level arrays and counters are zeroed first, because the listing step overwrites
' them in place with padded text.
Option Explicit On
Imports System.Data.OleDb
Partial Module Module1

    Public Sub resoconto()

        ' RESID is the overall residual, entries minus exits. SALLIB adds up the D1U amounts, and
        ' EUR only those whose Movimento is "0043".
        Dim RESID As Double, SALLIB As Double
        Dim EUR As Double

        ' Indexed (voce, note) like EntrTot/UsciTot. Holds the last TipoMov code summed into that
        ' cell and becomes the first column of the listing row.
        Dim codcc(1000, 1000) As String
        Dim Spa As String = ""

        Dim numer As Double
        Dim TOTCASSA As Double, DiffCassaBanca As Double

        Dim TOTEN As Double, TOTUS As Double

        Dim variabile As String
        Dim X As Object

        'potra esserci qualche scarto di centesimo in quanto tutti gli
        'importi dovrebbero essere già approsimati

        Resocont.ListBox1.Items.Clear()
        ' RigA is restarted at 1 further down, so the banner lines counted here do not reach the
        ' final row count in Label3.
        SALLIB = 0
        EUR = 0

        Resocont.ListBox1.ForeColor = Color.Red
        w = "                                        RESOCONTO CASSA  --  ANNO  " & Resocont.TextBox2.Text
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "   "
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "-----------------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "                    *********************  ATTENDI  ___  CONTROLLO ARCHIVIO  **********************************"
        Resocont.ListBox1.Items.Add(w)
        ' Any runtime error from here on jumps to label 7. That handler shows "year not found",
        ' moves TextBox2 one year away from anno and ends the run (through label 8 when the year
        ' moves back, which closes the connections).
        On Error GoTo 7
        OGGETTORES = "RESOCONTO MOVIMENTI  ANNO "
        'ricaviamo la data di inizio e fine della gestione richiesta
        ''------------------------------CERCA ANNO PREC
        ANNOPRE.ListBox1.Items.Clear()
        ANNOPRE.Visible = False
        AnnoQue.ListBox1.Items.Clear()
        AnnoQue.Visible = False
        Resocont.ListBox2.Visible = False
        Resocont.ListBox3.Visible = False

        'inizio azzeramento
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
        ImMov = 0
        TotaleEntrateP = 0
        TotaleUsciteP = 0
        ' Only the first 20 slots of the per-movement arrays and the first 100 x 1000 voce/note
        ' cells are cleared.
        For nmp As Integer = 1 To 20
            DifferenzaP(nmp) = 0
            ImPentr(nmp) = 0
            ImpUscit(nmp) = 0
        Next nmp
        For n As Integer = 1 To 100
            For m As Integer = 1 To 1000
                UsciTot(n, m) = 0
                EntrTot(n, m) = 0
            Next m
        Next n
        ANNOCORR = Resocont.TextBox2.Text
        ' ANNOCORR is converted to a number for the subtraction and back to text, e.g. "2024"
        ' gives annop "2023".
        annop = (ANNOCORR - 1).ToString  ' trasformazione di formato
        Call cercalannoP()
        ' Year bounds in day/month/year form, used by the date check on the current-year rows.
        datacontr1 = "01/01/" & ANNOCORR
        datacontr2 = "31/12/" & ANNOCORR

        ' With no usable year found and no year archive, the earlier-year pass is skipped entirely
        ' and the residuals stay at zero.
        If ann = "KO" And LannoA = "NO" Then
            Resocont.CheckBox1.Checked = False
            GoTo 20
        End If

        'apre connessione 2019
        'richiama dati "E"

        If LannoA = "SI" Then
            ' With a year archive, the current-year movements are read from
            ' ArchivioConteggi<year>.mdb through ConnessioneP. When controllofile leaves messag_
            ' at "OK", the earlier-year pass is skipped.
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            Call apreconnessioneP()
            Call controllofile()
            If messag_ = "OK" Then GoTo 20
        End If

        'anno prec zero
        Connessione.Close()
        TotaleEntrateP = 0
        TotaleUsciteP = 0
        ImMov = 0

        ' Earlier-year pass: every voce keeps its running balance in DifferenzaP(nvt), and the
        ' grand totals go into TotaleEntrateP/TotaleUsciteP.
        Dim cmd As New OleDbCommand("SELECT * From VoceMov")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader

        While rst.Read
            nvt = nvt + 1
            nnt = 1
            nmt = 1
            Voce = rst("VoceCostoMov")
            voci(nvt) = Voce

            TotaleEn(nvt) = 0
            TotaleUs(nvt) = 0
            DifferenzaP(nvt) = 0
            nnv(nvt) = 0
            EntrTot(nvt, nnt) = 0
            UsciTot(nvt, nnt) = 0

            Dim cmd1 As New OleDbCommand("SELECT * From noteprest Where noteprest.VoceCostoPrest=?")
            cmd1.Parameters.AddWithValue("VoceCostoPrest", Trim(Voce))
            cmd1.Connection = Connessione
            rst1 = cmd1.ExecuteReader

            While rst1.Read
                nnt = nnt + 1
                nmt = 1
                NumePre = rst1("CodicePrest")
                NotaPre = rst1("Notaprest")
                VoceCosti = rst1("VoceCostoPrest")
                TipoPre = rst1("Movimento")
                CODICE = NumePre

                ' AnnoGestione is compared as text, which orders four-digit years like numbers:
                ' for 2024, rows with '2023' or '2019' qualify. Rows whose DocumentoMov is
                ' 'Vers.Cont.' are left out in both passes.
                Dim cmd2 As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione<'" & Val(ANNOCORR) & "' and PrimaNota.DocumentoMov<>'Vers.Cont.'")
                cmd2.Parameters.AddWithValue("Movimento", Trim(CODICE))
                cmd2.Connection = Connessione
                rst2 = cmd2.ExecuteReader
                While rst2.Read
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
                    If ANNOCORR = "2022" Then If AnnoGest = "2022" And (Year(DaMov) <> AnnoGest) Then GoTo 18
                    ImPentr(nmt) = 0
                    ImpUscit(nmt) = 0
                    lun = Len(TipMov)
                    ' Rewrites a dot as a decimal comma when the text is short or has no comma and
                    ' at most one dot. "12.50" (5 chars) becomes "12,50", while "1.234,56" has a
                    ' comma and 8 chars and is kept.
                    If Len(ImMov) < 7 Or (InStr(ImMov, ",") = 0 And InStr(ImMov, ".") = InStrRev(ImMov, ".")) Then ImMov = Replace(ImMov, ".", ",")
                    ImMov = CSng(ImMov)
                    ' Only the last character of TipoMov decides the side: "D1U" is an exit, a
                    ' code ending in E is an entry, and any other ending adds nothing.
                    If Mid(TipMov, lun, 1) = "E" Then
                        CodiceCa(nmt) = TipMov
                        ImPentr(nmt) = ImMov
                        'importi svap si aggiungono al SALDO PREC
                        DifferenzaP(nvt) = DifferenzaP(nvt) + ImPentr(nmt)
                        TotaleEntrateP = TotaleEntrateP + ImMov
                    End If
                    If Mid(TipMov, lun, 1) = "U" Then
                        CodiceCa(nmt) = TipMov
                        ImpUscit(nmt) = ImMov
                        'importi svap si aggiungono al SALDO PREC
                        DifferenzaP(nvt) = DifferenzaP(nvt) - ImpUscit(nmt)
                        TotaleUsciteP = TotaleUsciteP + ImMov
                    End If
                    'siccome ci sono voci ci sono anche note perche non deve azzerare??
                    'sicuramente x i sospesi

                    'fine emissione
                    cifra = TotaleEntrateP - TotaleUsciteP
                    ' Recomputed after every row, so RESID ends as all earlier entries minus all
                    ' earlier exits.
                    RESID = Format(cifra, "##,##0.00")

18:             End While
            End While

        End While
        Connessione.Close()
        TotaleEntrate = TotaleEntrateP
        TotaleUscite = TotaleUsciteP

        'differenza a saldo
        cifra = TotaleEntrateP
        TotaleEntrateP = Format(cifra, "##,##0.00")
        cifra = TotaleUsciteP
        TotaleUsciteP = Format(cifra, "##,##0.00")
        ' Left-padded to 10 characters so the columns line up.
        Do While Len(TotaleEntrateP) < 10
            TotaleEntrateP = " " & TotaleEntrateP
        Loop
        Do While Len(TotaleUsciteP) < 10
            TotaleUsciteP = " " & TotaleUsciteP
        Loop

        ' The residual is shown twice and kept in ResiduoPrec.
        cifra = RESID
        Resocont.TextBox3.Text = Format(cifra, "##,##0.00")
        Resocont.TextBox12.Text = Format(cifra, "##,##0.00")
        ResiduoPrec = Format(cifra, "##,##0.00")
'-------------------------------------------------------------------
        TotaleEntrate = 0
        TotaleUscite = 0
        ImMov = 0

        ' When checked, per-voce residual lines are dropped from the listing, for every voce read
        ' above. The overall residual RESID still enters the cash total.
        If Resocont.CheckBox1.Checked = True Then
            For contache2 As Integer = 1 To nvt
                DifferenzaP(contache2) = 0
                ImPentr(contache2) = 0
                ImpUscit(contache2) = 0
            Next contache2
        End If

20:     'da qui nuovo stornascon
        ' Current-year pass. Also the landing point when the earlier-year pass is skipped, so
        ' RESID and DifferenzaP stay at their zeroed values then.
        nvt = 0
        nnt = 0
        nmt = 0
        Dip = 1
        nc = 1
        ve = 1
        vu = 1


        ' B counts the notes read across all voci and later bounds the note loop of the listing.
        B = 0
        ' The movement codes met are counted afresh on every run (nnv, which the Cassa print reads).
        Array.Clear(CdMovimento, 0, CdMovimento.Length)
        ANNOCORR = Resocont.TextBox2.Text
        rst3 = ""
        TOTUS = 0
        TOTEN = 0
        Totale = 0
        ' Both connections are closed before reopening, because the earlier step may leave either
        ' one open.
        Connessione.Close()
        If LannoA = "SI" Then ConnessioneP.Close()
'-------------------------------------------------------------------------
        Connessione.Open()
        ' Single-voce mode: only vocex is processed under the index typed in TextBox9, and control
        ' jumps into the loop body at label 1 without reading VoceMov.
        If Resocont.Label7.Text = "VOCE" Then
            Voce = vocex
            nvt = Val(Resocont.TextBox9.Text)
            nnt = 0
            nmt = 0
            GoTo 1
        End If
        Dim cmd3 As New OleDbCommand("SELECT * From VoceMov")
        cmd3.Connection = Connessione
        rst3 = cmd3.ExecuteReader
'''''''''''''''''''''
29:     While rst3.Read
            nvt = nvt + 1
            nnt = 0
            nmt = 0
            nnv(nvt) = 0  'variazione
            Voce = rst3("VoceCostoMov")
            nnv(nvt) = nnv(nvt)


1:          voci(nvt) = Voce
            TotaleEn(nvt) = 0
            TotaleUs(nvt) = 0


            Dim cmd4 As New OleDbCommand("SELECT * From noteprest Where noteprest.VoceCostoPrest=?")
            cmd4.Parameters.AddWithValue("VoceCostoPrest", Trim(Voce))
            cmd4.Connection = Connessione
            rst4 = cmd4.ExecuteReader

            While rst4.Read
                NumePre = rst4("CodicePrest")
                NotaPre = rst4("Notaprest")
                VoceCosti = rst4("VoceCostoPrest")
                TipoPre = rst4("Movimento")
                nnt = nnt + 1
                nmt = 0
                ' The note text is kept per (voce, note) for the second column of the listing.
                NotePre(nvt, nnt) = NotaPre
                EntrTot(nvt, nnt) = 0
                UsciTot(nvt, nnt) = 0
                CODICE = NumePre
                codiceprest(nvt, nnt) = NotaPre
                If LannoA = "SI" Then
                    ' ConnessioneP is closed and reopened for each note, which ends the reader
                    ' left open on it by the previous note.
                    ConnessioneP.Close()
                    Dim cmd5 As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione='" & Val(ANNOCORR) & "' and PrimaNota.DocumentoMov<>'Vers.Cont.'")
                    cmd5.Parameters.AddWithValue("Movimento", Trim(CODICE))
                    ConnessioneP.Open()
                    cmd5.Connection = ConnessioneP
                    rst5 = cmd5.ExecuteReader
                Else
                    Dim cmd5 As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione='" & Val(ANNOCORR) & "' and PrimaNota.DocumentoMov<>'Vers.Cont.'")
                    cmd5.Parameters.AddWithValue("Movimento", Trim(CODICE))
                    cmd5.Connection = Connessione
                    rst5 = cmd5.ExecuteReader
                End If
                While rst5.Read
                    CodSocMov = ""
                    Movim = ""
                    ImMov = ""
                    MotMov = ""
                    DaMov = ""
                    docMov = ""
                    TipMov = ""
                    NumAss = ""
                    AnnoGest = ""
                    CodGrup = ""
                    DescrizDoc = ""
                    nmt = nmt + 1
                    CodSocMov = rst5("CodiceSocioMov")
                    Movim = rst5("Movimento")
                    ImMov = rst5("ImportoMov")
                    MotMov = rst5("MotivoMov")
                    DaMov = rst5("DataMov")
                    docMov = rst5("DocumentoMov")
                    TipMov = rst5("TipoMov")
                    NumAss = rst5("NumeroAssegno")
                    AnnoGest = rst5("AnnoGestione")
                    CodGrup = rst5("CodiceGruppo")
                    DescrizDoc = rst5("Documento")
                    ' Indexed by row count, not by voce, so later rows overwrite this array
                    ' freely.
                    movimento(nmt) = TipMov
                    If DaMov = "17/01/2024" And Year(DaMov) > AnnoGest Then
                        a = a
                    End If

                    ' For 2022 only, rows booked to 2022 whose date falls in a different calendar
                    ' year are skipped.
                    If ANNOCORR = "2022" Then If AnnoGest = "2022" And (Year(DaMov) <> AnnoGest) Then GoTo 13
                    If CDate(DaMov) < CDate(datacontr1) And CDate(DaMov) > CDate(datacontr2) Then GoTo 13
                    'if presa solo per la voce RGP
                    If Left(NumePre, 3) = "RGP" Then
                        'comincia per RGP
                        lun = Len(TipMov)
                        variabile = Mid(TipMov, lun, 1)
                        If variabile = "E" Then TotaleEntrateP = TotaleEntrateP + ImMov
                        If variabile = "U" Then TotaleUsciteP = TotaleUsciteP + ImMov
                        cifra = 0
                        cifra = TotaleEntrateP - TotaleUsciteP
                        RESID = Format(cifra, "##,##0.00")
                        cifra = 0
                        cifra = RESID
                        Resocont.TextBox3.Text = Format(cifra, "##,##0.00")
                        Resocont.TextBox12.Text = Format(cifra, "##,##0.00")
                        ResiduoPrec = Format(cifra, "##,##0.00")

                        ' The RGP row is taken back out of the row count, so the next row reuses
                        ' its slot.
                        nmt = nmt - 1
                        GoTo 13
                    End If
                    ''
                    If Len(ImMov) < 7 Or (InStr(ImMov, ",") = 0 And InStr(ImMov, ".") = InStrRev(ImMov, ".")) Then ImMov = Replace(ImMov, ".", ",")
                    'azzeramento sospesi
                    If TipMov = "D1U" Then
                        a = a
                        SALLIB = SALLIB + ImMov
                        If Movim = "0043" Then
                            EUR = EUR + ImMov
                            Resocont.TextBox19.Text = EUR
                        End If
                    End If
                    lun = Len(TipMov)
                    ' Searches the voce's CdMovimento slots 1 to nmt for this movement code. Only
                    ' a code not yet seen is stored at slot nmt, and it adds 1 to nnv(nvt) when
                    ' its amount is positive. A code already seen jumps to label 10, so its amount
                    ' is still summed.
                    For k As Integer = 1 To nmt
                        If CdMovimento(nvt, k) = Movim Then GoTo 10
                    Next
                    CdMovimento(nvt, nmt) = Movim

                    If CSng(ImMov) > 0 Then nnv(nvt) = nnv(nvt) + 1
10:                 If Mid(TipMov, lun, 1) = "E" Then

                        ' An entry adds to the voce total, to its (voce, note) cell, to the net
                        ' Totale and to TOTEN. The exit branch below mirrors this with a
                        ' subtraction from Totale.
                        CodiceCa(nvt) = TipMov
                        ImPentr(nvt) = ImMov

                        TotaleEn(nvt) = TotaleEn(nvt) + ImMov
                        EntrTot(nvt, nnt) = EntrTot(nvt, nnt) + ImMov
                        codcc(nvt, nnt) = TipMov
                        'scarcia 
                        Totale = Totale + (ImMov)
                        TOTEN = TOTEN + ImMov
                    End If

                    If Mid(TipMov, lun, 1) = "U" Then

                        CodiceCa(nvt) = TipMov

                        ImpUscit(nvt) = ImMov

                        TotaleUs(nvt) = TotaleUs(nvt) + ImMov


                        UsciTot(nvt, nnt) = UsciTot(nvt, nnt) + ImMov

                        codcc(nvt, nnt) = TipMov


                        'scarcia
                        Totale = Totale - (ImMov)
                        TOTUS = TOTUS + ImMov


                    End If

13:             End While

                ' Counts once per note, whether or not the note had any rows.
                B = B + 1
            End While
'''''''''''''''''**************
            If Resocont.Label7.Text = "VOCE" Then GoTo 4
        End While

        ' The year's liquidity TOTEN - TOTUS, to which the residual is added to give the cash
        ' total.
        cifra = 0
        cifra = TOTEN - TOTUS
        Resocont.TextBox13.Text = Format(cifra, "##,##0.00")
        numer = 0
        numer = cifra
        Resocont.Liguidita.Visible = True
        cifra = 0
        ' For example, a liquidity of 1.000,00 with RESID 500,00 gives TOTCASSA 1.500,00 in
        ' TextBox1.
        cifra = numer + RESID
        Resocont.TextBox1.Text = Format(cifra, "##,##0.00")
        TOTCASSA = cifra

        'differenza tra cassa e banca
        ResocontBanc.TextBox2.Text = "31/12/" & ANNOCORR
        ' IMPBANC is read right after TotaleCC runs with the year-end date in
        ' ResocontBanc.TextBox2, so the date must be set first. With IMPBANC 1.200,00, a cash
        ' total of 1.500,00 shows 300,00 in TextBox10.
        ResocontBanc.TotaleCC()
        DiffCassaBanca = TOTCASSA - IMPBANC
        cifra = DiffCassaBanca
        Resocont.TextBox10.Text = Format(cifra, "##,##0.00")
        cifra = IMPBANC
        Resocont.TextBox11.Text = Format(cifra, "##,##0.00")

4:      Resocont.ListBox1.Items.Clear()
        ' Single-voce mode arrives here directly and skips the liquidity, cash and bank figures.
        Resocont.ListBox1.ForeColor = Color.Black

        w = "                                   RESOCONTO CASSA  --  ANNO  " & ANNOCORR
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        '
        w = "  TUTTI CONTI                                                *   ENTRATE  *    USCITE   "
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "----------------------------------------------------------------------------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        ' The listing starts at voce 1, or at the TextBox9 index in single-voce mode.
        a = 1
        If Resocont.Label7.Text = "VOCE" Then
            a = Val(Resocont.TextBox9.Text)
        End If
        For j = a To nvt
            Resocont.ListBox1.Items.Add(voci(j))
            RigA = RigA + 1
            ' A zero balance leaves a blank line. A non-zero earlier-year balance is added to the
            ' voce's entry or exit total and shown in the matching column.
            If DifferenzaP(j) = 0 Then
                movimento(j) = ""
                w = "          "
            End If
            If DifferenzaP(j) > 0 Then
                movimento(j) = "E"
                TotaleEn(j) = TotaleEn(j) + DifferenzaP(j)
                cifra = DifferenzaP(j)
                DifferenzaP(j) = Format(cifra, "##,##0.00") ' assegno teorico
                Do While Len(DifferenzaP(j)) < 10
                    DifferenzaP(j) = " " & DifferenzaP(j)
                Loop
                w = "          Residuo anno precedente                            * " & DifferenzaP(j) & " * " & "      0,00 "
            End If
            ' For example, -250 becomes movimento "U", is negated to 250, is added to TotaleUs(j)
            ' and prints as "    250,00" in the exit column.
            If DifferenzaP(j) < 0 Then
                movimento(j) = "U"
                DifferenzaP(j) = DifferenzaP(j) * (-1)
                TotaleUs(j) = TotaleUs(j) + DifferenzaP(j)
                cifra = DifferenzaP(j)
                DifferenzaP(j) = Format(cifra, "##,##0.00")
                Do While Len(DifferenzaP(j)) < 10
                    DifferenzaP(j) = " " & DifferenzaP(j)
                Loop
                w = "          Residuo anno precedente                            *       0,00 * " & DifferenzaP(j)
            End If
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1

            ' B is the number of notes over all voci, so each voce scans past its own notes. Cells
            ' beyond them were zeroed at the start and are skipped.
            For X = 1 To B
                If j = 5 Then
                    a = a
                End If
                ' Notes with neither entries nor exits in the year produce no row.
                If Val(EntrTot(j, X)) = 0 And Val(UsciTot(j, X)) = 0 Then GoTo 2


                'formatto
                cifra = EntrTot(j, X)
                EntrTot(j, X) = Format(cifra, "##,##0.00")
                cifra = UsciTot(j, X)
                UsciTot(j, X) = Format(cifra, "##,##0.00")
                Do While Len(EntrTot(j, X)) < 10
                    EntrTot(j, X) = " " & EntrTot(j, X)
                Loop
                Do While Len(UsciTot(j, X)) < 10
                    UsciTot(j, X) = " " & UsciTot(j, X)
                Loop
                'for aggiungeti 30/07/2018
                Do While Len(NotePre(j, X)) < 50
                    NotePre(j, X) = NotePre(j, X) & " "
                Loop
                ' Pads the code to 9 characters before the separator: "D1U" gets 6 spaces. A code
                ' of 9 or more characters gets none.
                lun = Len(codcc(j, X))
                Lung = 9 - lun
                Spa = ""
                Do
                    If Len(Spa) < Lung Then
                        Spa = " " & Spa
                    Else
                        Exit Do
                    End If
                Loop
                'aggiungeti 30/07/2018 piu &"*"
                w = codcc(j, X) & Spa & "*" & NotePre(j, X) & " * " & EntrTot(j, X) & " * " & UsciTot(j, X)
                Resocont.ListBox1.Items.Add(w)
                RigA = RigA + 1
2:          Next X
            cifra = TotaleEn(j)
            TotaleEn(j) = Format(cifra, "##,##0.00")
            cifra = TotaleUs(j)
            TotaleUs(j) = Format(cifra, "##,##0.00")
            Do While Len(TotaleEn(j)) < 10
                TotaleEn(j) = " " & TotaleEn(j)
            Loop
            Do While Len(TotaleUs(j)) < 10
                TotaleUs(j) = " " & TotaleUs(j)
            Loop
            w = "                                                        ---------------------------------"
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
            w = "              TOTALE                                         * " & TotaleEn(j) & " * " & TotaleUs(j)
            Resocont.ListBox1.Items.Add(w)
            RigA = RigA + 1
            ' TotaleEn/TotaleUs now hold formatted text. Anything that does not read as a number
            ' counts as zero in the grand totals.
            If Not IsNumeric(TotaleEn(j)) Then
                TotaleEn(j) = "0"
            End If
            TotaleEntrate = TotaleEntrate + TotaleEn(j)
            If Not IsNumeric(TotaleUs(j)) Then
                TotaleUs(j) = "0"
            End If
            TotaleUscite = TotaleUscite + TotaleUs(j)
        Next j

        ' In this mode the grand-total lines are left out, and the net figure below is taken from
        ' the unformatted totals.
        If Azione = "VOCE" Then GoTo 8
        cifra = TotaleEntrate
        TotaleEntrate = Format(cifra, "##,##0.00")
        cifra = TotaleUscite
        TotaleUscite = Format(cifra, "##,##0.00")
        Do While Len(TotaleEntrate) < 10
            TotaleEntrate = " " & TotaleEntrate
        Loop
        Do While Len(TotaleUscite) < 10
            TotaleUscite = " " & TotaleUscite
        Loop
        w = "                                                        ---------------------------------"
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1
        w = "              TOTALE   GENERALE                              * " & TotaleEntrate & " * " & TotaleUscite
        Resocont.ListBox1.Items.Add(w)
        RigA = RigA + 1

8:      cifra = TotaleEntrate - TotaleUscite
        ' Net of the grand totals. Label3 gets the number of lines counted since the reset.
        Resocont.TextBox14.Text = Format(cifra, "##,##0.00")
        Resocont.Label3.Text = RigA
        ' Overwrites the residual shown earlier in TextBox3 with the voce count. TextBox4 gets the
        ' last voce's note count.
        Resocont.TextBox3.Text = nvt
        Resocont.TextBox4.Text = nnt
        If LannoA = "SI" Then ConnessioneP.Close()
        Connessione.Close()


        ' Reset to checked after every completed run, so the next run hides the per-voce residual
        ' lines unless the box is cleared again.
        Resocont.CheckBox1.Checked = True
        Exit Sub
7:      MsgBox("L'anno richiesto non è stato trovato ", MsgBoxStyle.Exclamation, "Controllo Anni Gestione")
        ' For example, with anno 2023, a requested 2030 becomes 2024. A requested 2020 becomes
        ' 2022 and the run resumes at label 8.
        If Val(Resocont.TextBox2.Text) > Val(anno) Then
            Resocont.TextBox2.Text = Val(anno) + 1
        Else
            Resocont.TextBox2.Text = Val(anno) - 1
            Resume 8
        End If

    End Sub
End Module
