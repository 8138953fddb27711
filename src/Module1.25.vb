Imports System.Data.SqlClient
Imports System.Data.OleDb


Partial Module Module1

    Public Sub ResocontoCCAnno()

        Dim ca As Object = 1
        Dim un As Object = 1
        Dim du As Object = 1
        Dim tre As Object = 1
        Dim ot As Object = 1
        Dim sei As Object = 1
        Dim dici As Object = 1
        Dim ANNOCORR As Object
        Dim importo As Object
        Dim appoggio As Object
        Dim utile As Object
        Dim differenza As Object
        Dim dif As Object
        Dim cas As Object
        Dim uno As Object
        Dim dua As Object
        Dim tree As Object
        Dim quat As Object
        Dim five As Object
        Dim six As Object
        Dim seven As Object
        Dim cmd As OleDbCommand
        appoggio = 0
        utile = 0
        differenza = 0

        ca = 1
        un = 1
        du = 1
        tre = 1
        ot = 1
        sei = 1

        dici = 1


        ANNOCORR = TrasfPrimNota.TextBox1.Text
        Dim strsql As String
        strsql = "SELECT * From ContoCorrente Where ContoCorrente.AnnoGestioneCont=?"
        cmd = New OleDbCommand(strsql)
        cmd.Parameters.AddWithValue("?", Trim(ANNOCORR))
        Connessione.Open()
        cmd.Connection = Connessione
        ' rst is a shared reader left open; it ends when Connessione is closed after the loop, so
        ' Connessione must be closed on entry because Open throws on an already open connection.
        rst = cmd.ExecuteReader
        Do While rst.Read

            DaMovCont = rst.Item("DataMovContoC")
            MovimCont = rst.Item("MovimentoConto")
            ImMovCont = rst.Item("ImpoertMovContoC")
            NumAssCont = rst.Item("Assegno")
            AnnoGestCont = rst.Item("AnnoGestioneCont")
            importo = 0
            importo = ImMovCont
            ' Positive amounts add to appoggio, negative ones add their absolute value to utile,
            ' and zero goes to neither. For rows 100, -30 and 50 this gives appoggio 150, utile 30
            ' and differenza 120.
            If CSng(importo) > 0 Then
                appoggio = appoggio + ImMovCont
            End If
            If CSng(importo) < 0 Then
                utile = utile + (ImMovCont * -1)
            End If
            ' The three boxes are rewritten on every row, so they show running totals that are
            ' final only after the last row. With no rows for the year, the boxes keep their
            ' earlier text.
            differenza = appoggio - utile

            cifra = appoggio
            ' The pattern adds group separators and two decimals, so 1234.5 displays as 1,234.50,
            ' using the current culture's separators.
            TrasfPrimNota.TextBox8.Text = Format(cifra, "##,##0.00")

            cifra = utile
            TrasfPrimNota.TextBox9.Text = Format(cifra, "##,##0.00")

            cifra = differenza
            TrasfPrimNota.TextBox10.Text = Format(cifra, "##,##0.00")

        Loop

        Connessione.Close()

    End Sub
    ''' <summary>
    ''' Leaves its result only in the shared Cassa, without touching any text box, so callers read
    ''' Cassa afterwards. It also clears the shared row fields first.
    ''' </summary>
    Public Sub conteggi_CC()

        Dim cmd As OleDbCommand

        Cassa = 0
        importo = 0
        DaMovCont = ""
        MovimCont = ""
        ImMovCont = ""
        NumAssCont = ""
        AnnoGestCont = ""


        ' Closing first lets the Open below succeed even if an earlier routine left Connessione
        ' open; closing an already closed connection does nothing.
        Connessione.Close()

        ANNOCORR = Resocont.TextBox2.Text


        Dim strsql As String
        ' This uses <=, so Cassa is the running bank total for every year up to and including
        ' ANNOCORR, not that year alone.
        strsql = "SELECT * From ContoCorrente Where ContoCorrente.AnnoGestioneCont<=?"
        cmd = New OleDbCommand(strsql)
        ' Val then CStr passes only the leading number of the typed year, so stray spaces or
        ' trailing text are dropped. Text that does not start with a digit becomes "0".
        cmd.Parameters.AddWithValue("?", CStr(Val(ANNOCORR)))
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        Do While rst1.Read
            ImMovCont = ""
            DaMovCont = rst1.Item("DataMovContoC")
            MovimCont = rst1.Item("MovimentoConto")
            ImMovCont = rst1.Item("ImpoertMovContoC")
            NumAssCont = rst1.Item("Assegno")
            AnnoGestCont = rst1.Item("AnnoGestioneCont")

            If provenienza = "SingoloMes" Then
                ' For a date held as dd/mm/yyyy text, characters 4 and 5 are the month.
                mes = Mid(DaMovCont, 4, 2)
                MeseRic = Resocont.TextBox6.Text
                ' The month is taken from the first two characters of the box. Comparing through
                ' Val makes "03" and "3" equal.
                NumMese = Mid(MeseRic, 1, 2)

                ' Rows from other months jump past the addition, so Cassa only sums the chosen
                ' month.
                If Val(mes) <> Val(NumMese) Then GoTo Nomese
            End If

            Cassa = Cassa + ImMovCont
Nomese:


        Loop

        Connessione.Close()


    End Sub
    ''' <summary>
    ''' Works like conteggi_CC, but it matches the year exactly and takes the month from the shared
    ''' mese rather than a text box. It also shows the total in TextBox11.
    ''' </summary>
    Public Sub conteggi_CCP()

        Dim cmd As OleDbCommand

        Cassa = 0
        importo = 0

        Connessione.Close()



        ANNOCORR = Resocont.TextBox2.Text

        Dim strsql As String
        strsql = "SELECT * From ContoCorrente Where ContoCorrente.AnnoGestioneCont=?"
        cmd = New OleDbCommand(strsql)
        cmd.Parameters.AddWithValue("?", CStr(Val(ANNOCORR)))
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        Do While rst1.Read

            DaMovCont = rst1.Item("DataMovContoC")
            MovimCont = rst1.Item("MovimentoConto")
            ImMovCont = rst1.Item("ImpoertMovContoC")
            NumAssCont = rst1.Item("Assegno")
            AnnoGestCont = rst1.Item("AnnoGestioneCont")


            ' SINGOLO MESE
            If provenienza = "SingoloMes" Then
                mes = Val(Mid(DaMovCont, 4, 2))
                If Val(mes) <> Val(mese) Then GoTo Nomese
            End If

            ' cassa and Cassa are the same variable, because Visual Basic names ignore case.
            cassa = cassa + ImMovCont

Nomese:

        Loop

        ' This is written once after the loop, so a year with no rows shows 0.00.
        Resocont.TextBox11.Text = Format(cassa, "##,##0.00")

        Connessione.Close()

    End Sub

    ''' <summary>
    ''' Sets the shared flag ann to "OK" when PrimaNota has a row whose AnnoGestione equals annop,
    ''' otherwise to "KO". The caller must set annop first.
    ''' </summary>
    Public Sub cercalannoP()

        Dim cmd As OleDbCommand

        Connessione.Close()

        ' "KO" is the default, so an empty result leaves it unchanged.
        ann = "KO"

        AnnoR = annop.ToString

        Dim strsql As String
        strsql = "SELECT * From PrimaNota Where PrimaNota.AnnoGestione=?"
        cmd = New OleDbCommand(strsql)
        cmd.Parameters.AddWithValue("?", CStr(AnnoR))
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        Do While rst.Read
            AnnoGest = rst.Item("AnnoGestione")

            ' The query already filters by year, so the first row normally matches and Exit Do
            ' stops the scan there.
            If AnnoGest = annop Then
                ann = "OK"
                Exit Do
            End If

        Loop

        Connessione.Close()

    End Sub

    ''' <summary>
    ''' Totals PrimaNota income and expense for every year before ANNOCORR-1, walking cost items
    ''' from VoceMov and then their service codes from noteprest. It shows the net result in
    ''' TextBox15 and leaves numeric totals in TotaleEntrate and TotaleUscite. It leaves padded
    ''' display strings in TotaleEntrateP and TotaleUsciteP.
    ''' </summary>
    Public Sub Conteggi_AnnoAntiPrec()

        Dim cmd As OleDbCommand

        nv = 1
        nn = 1
        nm = 1
        Dip = 1
        nc = 1
        ve = 1
        vu = 1
        nvt = 0
        TotaleEntrate = 0
        TotaleUscite = 0


        For i As Integer = 1 To 20 Step 1
            DifferenzaP(i) = 0
            ImPentr(i) = 0
            ImpUscit(i) = 0
        Next i

        ' PER COSTI
        For c As Integer = 1 To 100 Step 1
            For d As Integer = 1 To 1000 Step 1
                UsciTot(c, d) = 0
                EntrTot(c, d) = 0
            Next d
        Next c

        ANNOCORR = Resocont.TextBox2.Text

        ' Late binding converts the text to a number, so a year Y gives annop Y-2, which
        ' cercalannoP then looks for.
        annop = ANNOCORR - 2

        cercalannoP()
        If ann = "KO" Then
            a = a
        End If


        ' These hold the first and last day of the year before ANNOCORR as day/month/year text in
        ' shared variables.
        datacontr1 = "01/01/" & (ANNOCORR - 1)
        datacontr2 = "31/12/" & (ANNOCORR - 1)

        ' In per-year archive mode, a result of "OK" from controllofile ends the routine here. The
        ' totals are then left at 0 and TextBox15 is left unchanged.
        If LannoA = "SI" Then

            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            apreconnessioneP()
            controllofile()
            If messag_ = "OK" Then
                Exit Sub

            End If

        End If


        Connessione.Close()
        TotaleEntrateP = 0
        TotaleUsciteP = 0
        DifferenzaTotP2 = 0
        Dim strsql As String

        strsql = "SELECT * From VoceMov"
        cmd = New OleDbCommand(strsql)
        ' The VoceMov, noteprest and PrimaNota readers stay open together on this one connection
        ' until the Close after the loops.
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader


        Do While rst.Read

            ' nvt numbers the cost items from 1 in the order VoceMov returns them, and it indexes
            ' voci, TotaleEn, TotaleUs and DifferenzaP.
            nvt = nvt + 1
            nnt = 1
            nmt = 1

            Voce = rst.Item("VoceCostoMov")

            voci(nvt) = Voce
            TotaleEn(nvt) = 0
            TotaleUs(nvt) = 0
            DifferenzaP(nvt) = 0


            ' nnt starts at 1 and is raised before each service code is used, so codes fill
            ' columns 2 onward. Column 1 of EntrTot and UsciTot stays zero.
            nnv(nvt) = 0
            EntrTot(nvt, nnt) = 0
            UsciTot(nvt, nnt) = 0


            ' STAMPA PER PRESTAZIONI DI LAVORO 
            strsql = "SELECT * From noteprest Where noteprest.VoceCostoPrest=?"
            cmd = New OleDbCommand(strsql)
            cmd.Parameters.AddWithValue("?", Trim(Voce))
            cmd.Connection = Connessione
            rst1 = cmd.ExecuteReader

            Do While rst1.Read
                nnt = nnt + 1
                nmt = 1
                NumePre = rst1.Item("CodicePrest")
                NotaPre = rst1.Item("Notaprest")
                VoceCosti = rst1.Item("VoceCostoPrest")
                TipoPre = rst1.Item("Movimento")
                CODICE = NumePre

                ' With ANNOCORR Y, AnnoGestione must be below Y-1, so only years up to Y-2 are
                ' counted. Rows whose DocumentoMov is 'Vers.Cont.' are skipped.
                strsql = "SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione<? and PrimaNota.DocumentoMov<>'Vers.Cont.'"

                cmd = New OleDbCommand(strsql)
                cmd.Parameters.AddWithValue("?", Trim(CODICE))
                cmd.Parameters.AddWithValue("?", CStr(Val(ANNOCORR - 1)))
                cmd.Connection = Connessione
                rst2 = cmd.ExecuteReader

                Do While rst2.Read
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


                    ' nmt restarts at 1 for each service code, so ImPentr, ImpUscit and CodiceCa
                    ' hold only the latest code's movements, from index 2 on.
                    ImPentr(nmt) = 0
                    ImpUscit(nmt) = 0

                    lun = Len(TipMov)
                    ImMov = CSng(ImMov)

                    ' The last character of TipMov decides the direction: "E" means income and "U"
                    ' means expense. Any other ending is ignored. For example, an E movement of 50
                    ' and a U movement of 20 under one item leave DifferenzaP at 30.
                    If Mid(TipMov, lun, 1) = "E" Then
                        CodiceCa(nmt) = TipMov
                        ImPentr(nmt) = ImMov
                        DifferenzaP(nvt) = DifferenzaP(nvt) + ImPentr(nmt)
                        EntrTot(nvt, nnt) = EntrTot(nvt, nnt) + ImMov
                        TotaleEntrateP = TotaleEntrateP + ImMov

                    End If
                    If Mid(TipMov, lun, 1) = "U" Then
                        CodiceCa(nmt) = TipMov
                        ImpUscit(nmt) = ImMov
                        DifferenzaP(nvt) = DifferenzaP(nvt) - ImpUscit(nmt)
                        UsciTot(nvt, nnt) = UsciTot(nvt, nnt) + ImMov
                        TotaleUsciteP = TotaleUsciteP + ImMov

                    End If

                    ' This is recomputed after every movement, so the last value holds. With no
                    ' movements, it stays at the 0 set before the loops.
                    cifra = TotaleEntrateP - TotaleUsciteP
                    DifferenzaTotP2 = Format(cifra, "##,##0.00")

                Loop
            Loop

        Loop


        Connessione.Close()


        ' The numeric totals are copied before TotaleEntrateP and TotaleUsciteP are replaced by
        ' formatted text.
        TotaleEntrate = TotaleEntrateP
        TotaleUscite = TotaleUsciteP

        cifra = TotaleEntrateP
        TotaleEntrateP = Format(cifra, "##,##0.00")
        cifra = TotaleUsciteP
        TotaleUsciteP = Format(cifra, "##,##0.00")

        ' Left padding with spaces brings the text to at least 10 characters, so 1,234.50 (8
        ' characters) gets two leading spaces. Longer values are left as they are.
        Do While Len(TotaleEntrateP) < 10
            TotaleEntrateP = " " & TotaleEntrateP
        Loop

        Do While Len(TotaleUsciteP) < 10
            TotaleUsciteP = " " & TotaleUsciteP
        Loop

        cifra = DifferenzaTotP2
        Resocont.TextBox15.Text = Format(cifra, "##,##0.00")

    End Sub


    ''' <summary>
    ''' Looks up a record by NumeroNCli on the separate ConnessioneS and copies its columns into the
    ''' shared NCli variables. If several rows match, the last one wins; if none match, the earlier
    ''' values remain.
    ''' </summary>
    Public Sub Cerca_Centro()

        Dim cmds As OleDbCommand

        ConnessioneS.Close()
        Dim strsql As String
        strsql = "SELECT * From CentriSoci Where CentriSoci.NumeroCentro=?"
        cmds = New OleDbCommand(strsql)
        cmds.Parameters.AddWithValue("?", Trim(NumeroNCli))
        ConnessioneS.Open()
        cmds.Connection = ConnessioneS
        rst1 = cmds.ExecuteReader
        Do While rst1.Read
            NomeNCli = rst1("NomeCentro")
            ViaNCli = rst1("ViaCentro")
            CapNCli = rst1("CapCentro")
            CittaNCli = rst1("CittaCentro")
            TeleNCli = rst1("TelefonoCentro")
            ProvNCli = rst1("ProvinciaCentro")
            CodfisNCli = rst1("CodFisCentro")
            DatNascNCli = rst1("EmailCentro")
            ' NumeroNCli is overwritten with the stored value, which may differ from the searched
            ' text by surrounding spaces, since the search used Trim.
            NumeroNCli = rst1("NumeroCentro")
        Loop
        ConnessioneS.Close()
    End Sub

End Module
