' Works out the cash residual left from years before ANNOCORR and leaves it in module-level
' variables for other code to read. The code walks three nested readers on one shared connection:
' each cost item in VoceMov, each service in noteprest linked to that item, and each PrimaNota
' movement for that service with an earlier management year. Movements whose TipoMov ends in "E"
' add to the entry totals and those ending in "U" add to the exit totals. Afterwards the totals
' are formatted and padded, and the residual goes into ResiduoPrecp. When LannoA is "SI", the file
' check runs first and can end the routine early.
Partial Module Module1
    '////////////////////////////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub ResiduoAnniPrec()
        Dim appresiduozero As Double = 0


        Dim Elenco(1000, 1000) As String
        Dim codicef As String = ""

        Dim appimportoA As Double = 0
        Dim appimportozero As Double = 0


        ' Both year forms are emptied and hidden before any work, so they show nothing while the
        ' totals are rebuilt.
        ANNOPRE.ListBox1.Items.Clear()
        appresiduozero = 0
        ANNOPRE.Visible = False

        AnnoQue.ListBox1.Items.Clear()
        AnnoQue.Visible = False

        '*************************************
        RigA = 1
        ' nvt counts cost items, nnt counts services within an item, and nmt counts movements
        ' within a service. nvt starts at 0 so the first item read gets index 1.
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

        TotaleEntrateP = 0
        TotaleUsciteP = 0
        ImMov = 0
        ResiduoPrecp = 0


        ' Only slots 1 to 20 of the per-movement arrays are cleared, while nmt can index them past
        ' that.
        For i = 1 To 20
            DifferenzaP(i) = 0
            ImPentr(i) = 0
            ImpUscit(i) = 0
        Next
        For k = 1 To 100
            For j = 1 To 1000
                UsciTot(k, j) = 0
                EntrTot(k, j) = 0
            Next
        Next
        '********************************

        '*****metto anno di controllo corrente nella variabile
        annop = (ANNOCORR - 1).ToString
        '*****cerco se esiste l'anno di controllo
        cercalannoP()

        If ann = "KO" Then
            a = a
        End If

        ' These bounds span the whole of ANNOCORR in day/month/year text.
        datacontr1 = "01/01/" & ANNOCORR
        datacontr2 = "31/12/" & ANNOCORR
        '=============================================

        If LannoA = "SI" Then
            ' With ANNOCORR "2023" this opens "ArchivioConteggi2023.mdb" before controllofile
            ' inspects it.
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            apreconnessioneP()
            controllofile()


            ' When controllofile leaves messag_ as "OK", the routine stops, and none of the totals
            ' below are recomputed.
            If messag_ = "OK" Then
                Exit Sub
            End If
        End If

        '****************del toglie
        Connessione.Close()

        '***************zero importi prev.
        TotaleEntrateP = 0
        TotaleUsciteP = 0
        ImMov = 0

        Dim rstv As OleDb.OleDbCommand
        rstv = New OleDb.OleDbCommand("SELECT * From VoceMov")
        ' The connection is reopened here and stays open for all three nested readers until the
        ' close after the loops.
        Connessione.Open()
        rstv.Connection = Connessione
        rst = rstv.ExecuteReader()
        While rst.Read
            '********voci spesa
            nvt = nvt + 1
            ' The service and movement counters restart at 1 for each cost item, so their indexes
            ' count from 2 within that item.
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

            Dim rst1a As OleDb.OleDbCommand
            ' The item code is trimmed before matching, so padded values from VoceMov still find
            ' their services.
            rst1a = New OleDb.OleDbCommand("SELECT * From noteprest Where noteprest.VoceCostoPrest=?")
            rst1a.Parameters.AddWithValue("?", Trim(Voce))
            rst1a.Connection = Connessione
            rst1 = rst1a.ExecuteReader()
            While rst1.Read
                '********prestazioni
                nnt = nnt + 1
                nmt = 1
                NumePre = ""
                NotaPre = ""
                VoceCosti = ""
                TipoPre = ""
                CODICE = ""
                NumePre = rst1("CodicePrest")
                NotaPre = rst1("Notaprest")
                VoceCosti = rst1("VoceCostoPrest")
                TipoPre = rst1("Movimento")
                CODICE = NumePre
                Dim rst2p As OleDb.OleDbCommand
                ' Only years strictly before ANNOCORR are read, and rows with document
                ' "Vers.Cont." are excluded from the residual.
                rst2p = New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione<? and PrimaNota.DocumentoMov<>'Vers.Cont.'")
                rst2p.Parameters.AddWithValue("?", Trim(CODICE))
                rst2p.Parameters.AddWithValue("?", CStr(Val(ANNOCORR)))
                rst2p.Connection = Connessione
                rst2 = rst2p.ExecuteReader()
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

                    '*************importo anno

                    If ANNOCORR = "2022" Then
                        ' In 2022, a 2022-year row whose DataMov falls in another year jumps to
                        ' azzero and adds nothing to any total.
                        If AnnoGest = "2022" And Not Year(DaMov) = AnnoGest Then
                            '******* elimina doppioni primanota
                            GoTo azzero
                        End If
                    End If
                    '*********
                    ImPentr(nmt) = 0
                    ImpUscit(nmt) = 0
                    ' lun makes Mid(TipMov, lun, 1) the last character, so "PE" counts as an
                    ' entry, "PU" as an exit, and any other ending counts as neither.
                    lun = Len(TipMov)
                    ' Short amounts get a comma decimal before CSng, e.g. "12.50" becomes "12,50";
                    ' strings of 7 or more characters get it only when they hold a single point
                    ' and no comma, e.g. "1000.50" becomes "1000,50".
                    If Len(ImMov) < 7 Or (InStr(ImMov, ",") = 0 And InStr(ImMov, ".") = InStrRev(ImMov, ".")) Then
                        ImMov = Replace(ImMov, ".", ",")
                    End If
                    ImMov = CSng(ImMov)
                    If Mid(TipMov, lun, 1) = "E" Then
                        CodiceCa(nmt) = TipMov
                        ImPentr(nmt) = ImMov
                        ' DifferenzaP(nvt) keeps the item's net balance: entries add to it and
                        ' exits subtract from it.
                        DifferenzaP(nvt) = DifferenzaP(nvt) + ImPentr(nmt)
                        EntrTot(nvt, nvt) = EntrTot(nvt, nvt) + ImMov
                        TotaleEntrateP = TotaleEntrateP + ImMov

                    End If

                    If Mid(TipMov, lun, 1) = "U" Then
                        CodiceCa(nmt) = TipMov
                        ImpUscit(nmt) = ImMov
                        DifferenzaP(nvt) = DifferenzaP(nvt) - ImpUscit(nmt)
                        UsciTot(nvt, nvt) = UsciTot(nvt, nvt) + ImMov
                        TotaleUsciteP = TotaleUsciteP + ImMov

                    End If
                    ' After entries of 1500.5 and exits of 200, cifra is 1300.5. Only the running
                    ' value after the last counted movement survives in appresiduozero.
                    cifra = TotaleEntrateP - TotaleUsciteP

                    appresiduozero = Format(cifra, "##,##0.00")
azzero:
                End While

            End While

        End While

        Connessione.Close()


        ' The numeric totals are copied out here because the P variables become formatted text
        ' just below.
        TotaleEntrate = TotaleEntrateP
        TotaleUscite = TotaleUsciteP
        cifra = TotaleEntrateP
        TotaleEntrateP = Format(cifra, "##,##0.00")

        cifra = TotaleUsciteP
        TotaleUsciteP = Format(cifra, "##,##0.00")

        ' The texts are left-padded to 10 characters for column alignment. An 8-character value
        ' gets two leading spaces, and longer values stay unchanged.
        Do While Len(TotaleEntrateP) < 10
            TotaleEntrateP = " " & TotaleEntrateP
        Loop
        Do While Len(TotaleUsciteP) < 10
            TotaleUsciteP = " " & TotaleUsciteP
        Loop

        ' If no movement was counted, appresiduozero is still 0, so the residual comes out as zero
        ' formatted.
        cifra = CSng(appresiduozero)
        ResiduoPrecp = Format(cifra, "##,##0.00")

    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////

End Module
