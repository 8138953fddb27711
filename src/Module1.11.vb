Imports System.Data.OleDb
Partial Module Module1
    Public Sub resocontoNote()
        Dim appo As Object
        Dim cmd2 As Data.OleDb.OleDbCommand
        Dim CodConto As Object
        Dim Descriz As Object

        Resocont.ListBox1.Items.Clear()
        MioDato = vocex
        ' vocex holds fields separated by "*": the movement code, the account code and the
        ' description. It needs at least three fields, or reading elem(2) fails.
        elem = Split(MioDato, "*")
        NumElem = UBound(elem)


        appo = elem(0)
        CodConto = elem(1)
        Descriz = elem(2)

        RigA = 1
        nvt = 0
        nnt = CStr(1)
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

        nv = 1
        nn = 1
        nm = 1
        Dip = 1
        nc = 1
        ve = 1
        vu = 1

        ANNOCORR = Resocont.TextBox2.Text


' Each pass restarts the row counter at 1 and clears slot 1, so the rows read below fill ImPentr
' and ImpUscit from slot 2 upward.
TornaL:
        nmt = 1
        ImPentr(nmt) = 0
        ImpUscit(nmt) = 0

CTOD:
        cmd2 = New Data.OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione=?" _
                                   & " and PrimaNota.DocumentoMov<>'Vers.Cont.'")
        ' OleDb parameters are positional, so these two must stay in the order of the "?" marks.
        ' The year goes through Val, so non-numeric text in TextBox2 is sent as "0".
        cmd2.Parameters.AddWithValue("?", Trim(appo))
        cmd2.Parameters.AddWithValue("?", CStr(Val(ANNOCORR)))


        ' The shared connection is opened here and closed after the reader; opening it while it is
        ' already open raises an error.
        Connessione.Open()
        cmd2.Connection = Connessione
        rst1 = cmd2.ExecuteReader()


        Do While rst1.Read()
            nmt = nmt + 1

            CodSocMov = rst1("CodiceSocioMov")
            Movim = rst1("Movimento")
            ImMov = rst1("ImportoMov")
            MotMov = rst1("MotivoMov")
            DaMov = rst1("DataMov")
            docMov = rst1("DocumentoMov")
            TipMov = rst1("TipoMov")
            NumAss = rst1("NumeroAssegno")
            AnnoGest = rst1("AnnoGestione")
            CodGrup = rst1("CodiceGruppo")
            DescrizDoc = rst1("Documento")


            lun = Len(TipMov)

            ' The last character of TipMov decides the side: "E" adds to the receipts, "U" to the
            ' payments, and any other letter is left out of both totals.
            If Mid(TipMov, lun, 1) = "E" Then
                ImPentr(nmt) = ImMov

                TotaleEntrate = TotaleEntrate + ImMov
            End If

            If Mid(TipMov, lun, 1) = "U" Then
                ImpUscit(nmt) = ImMov
                TotaleUscite = TotaleUscite + ImMov

            End If
            B = B + 1
            nnv(nvt) = nt

        Loop
        rst1.Close()
        Connessione.Close()
        ' These two assignments make the following test and the later test in the For loop always
        ' true.
        VoceCosti = Trim(Descriz)
        NotaPre = Trim(CodConto)

        If VoceCosti = Trim(Descriz) Then

            'totali mensili delle entarate ed uscite
            TotaleEn(nv) = 0
            TotaleUs(nv) = 0

            ' nnt is the string "1", so the totals go into EntrTot(0, 1) and UsciTot(0, 1).
            EntrTot(nvt, nnt) = TotaleEntrate
            UsciTot(nvt, nnt) = TotaleUscite

            CODICE = Trim(appo)

sonotellocagasa:

            annorif = AnnoGest

            ' Only the last row read is checked here, and a non-numeric ImMov becomes "0"; the
            ' jump below repeats this nmt times.
            If Movim = CODICE And Val(annorif) = Val(ANNOCORR) Then
                If Not IsNumeric(ImMov) Then
                    ImMov = "0"
                End If
            End If

            nm = nm + 1


            If nm <= Val(nmt) Then GoTo sonotellocagasa

        End If

        nn = nn + 1


        ' With nnt "1" and nvt 0 set above, neither jump is taken, so the query runs once.
        If nn <= Val(nnt) Then
            nm = 1
            GoTo TornaL
        Else
            nv = nv + 1
            If nv <= Val(nvt) Then
                nm = 1
                nn = 1
                GoTo TornaL
            End If
        End If

        ' The description is always listed as a heading; the detail line follows only when a total
        ' is nonzero.
        Resocont.ListBox1.Items.Add(Descriz)
        RigA = RigA + 1
        For k = 1 To Val(nnt)
            If Trim(VoceCosti) = Trim(Descriz) And Trim(NotaPre) = Trim(CodConto) Then

                If Val(EntrTot(nvt, nnt)) = 0 And Val(UsciTot(nvt, nnt)) = 0 Then
                    GoTo ricon
                End If


                TotaleEn(j) = TotaleEn(j) + EntrTot(nvt, nnt)
                TotaleUs(j) = TotaleUs(j) + UsciTot(nvt, nnt)


                cifra = EntrTot(nvt, nnt)
                ' For example, 1234.5 becomes "1,234.50" (separators follow the current culture),
                ' and the loop below left-pads it to "  1,234.50".
                EntrTot(nvt, nnt) = Format(cifra, "##,##0.00")
                cifra = UsciTot(nvt, nnt)
                UsciTot(nvt, nnt) = Format(cifra, "##,##0.00")

                While Len(EntrTot(nvt, nnt)) < 10
                    EntrTot(nvt, nnt) = " " & EntrTot(nvt, nnt)
                End While
                While Len(UsciTot(nvt, nnt)) < 10
                    UsciTot(nvt, nnt) = " " & UsciTot(nvt, nnt)
                End While

                ' Padding the account code to 50 characters keeps the " * " columns lined up.
                While Len(NotaPre) < 50
                    NotaPre = NotaPre & " "
                End While

                '**** primo prospetto
                w = "          " & NotaPre & " * " & EntrTot(nvt, nnt) & " * " & UsciTot(nvt, nnt)
                Resocont.ListBox1.Items.Add(w)
                RigA = RigA + 1


            End If

ricon:
        Next
        ' RigA starts at 1 and gains 1 per added line, so it shows 2 or 3.
        Resocont.Label3.Text = RigA
    End Sub
End Module
