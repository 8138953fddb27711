' Builds a per-item report in Resocont.ListBox2 for the item held in vocex, using module-level
' state throughout. Each noteprest row whose Notaprest matches vocex supplies a code, and the
' PrimaNota movements for that code and the year typed in Resocont.TextBox2 are read, leaving out
' 'Vers.Cont.' documents. Each movement is written first to Riordin.ListBox1 with a year/month/day
' date, then copied into ListBox2 with the date back in day/month/year order. Income and expense
' totals close the report, and RigA tracks the line count throughout.
Partial Module Module1


    '*******************************************************************************************************************************
    Public Sub ResocontoVoce()
        Dim dataMov As Object
        Dim y As Object
        Dim dp As Object
        Dim du As Object

        ' RigA stays one above the number of lines in ListBox2: it is 4 once the three header
        ' lines are in, and each later Add is followed by an increment.
        RigA = 1
        Resocont.ListBox2.Items.Clear()
        Resocont.ListBox2.Width = 430
        Resocont.ListBox2.Height = 370
        Resocont.ListBox2.Location = New Point(530, 40)
        Resocont.ListBox2.Visible = True
        Resocont.ListBox2.Items.Add(vocex)
        RigA += 1
        w = "______________________________________________________"
        Resocont.ListBox2.Items.Add(w)
        RigA += 1
        w = "|   DATA MOVIMENTO   |   ENTRATE  |   USCITE    |"
        Resocont.ListBox2.Items.Add(w)
        RigA += 1
        nvt = 0    'nota della voce d interesse
        nnt = 0    'riga della nota
        nmt = 1     'riga del movimeno di prima nota
        nv = 1
        nn = 1
        nm = 1    ' riga della voce
        Dip = 1     'inizio scorrimento elenco riordinato 
        nc = 1      'contatore indice conto
        ve = 1
        vu = 1
        TotaleEntrate = 0
        TotaleUscite = 0
        VoceRicerca = vocex
        nv = 1
        nn = 1
        nm = 1    ' riga della voce
        Dip = 1     'inizio scorrimento elenco riordinato 
        nc = 1
        ve = 1
        vu = 1
        Riordin.ListBox1.Items.Clear()
        ANNOCORR = Resocont.TextBox2.Text
        ' Each row read from this query yields one movement code, and the inner loop lists every
        ' PrimaNota row for that code.
        Dim cmm As New OleDb.OleDbCommand("SELECT * From noteprest Where noteprest.Notaprest=?")
        cmm.Parameters.AddWithValue("?", Trim(vocex))
        Connessione.Open()
        ' The Try starts after Connessione.Open, so a failed open never reaches the Finally.
        Try
        cmm.Connection = Connessione
        rst2 = cmm.ExecuteReader
        Do While rst2.Read
            nnt = nnt + 1
            nmt = 0
            NumePre = rst2("CodicePrest")
            NotaPre = rst2("Notaprest")
            VoceCosti = rst2("VoceCostoPrest")
            TipoPre = rst2("Movimento")
            NotePre(nvt, nnt) = NotaPre
            CODICE = NumePre
            ' When annog is "KO", movements are read from the year's own file, named
            ' ArchivioConteggi plus the year plus .mdb, through ConnessioneP; otherwise the main
            ' connection is used.
            If annog = "KO" Then
                Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
                apreconnessioneP()
                Dim cmm2 As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione=? and PrimaNota.DocumentoMov<>'Vers.Cont.'")
                cmm2.Parameters.AddWithValue("?", Trim(CODICE))
                cmm2.Parameters.AddWithValue("?", Trim(ANNOCORR))
                ConnessioneP.Open()
                cmm2.Connection = ConnessioneP
                rst1 = cmm2.ExecuteReader
            Else
                Dim cmm3 As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.AnnoGestione=? and PrimaNota.DocumentoMov<>'Vers.Cont.'")
                cmm3.Parameters.AddWithValue("?", Trim(CODICE))
                cmm3.Parameters.AddWithValue("?", Trim(ANNOCORR))
                cmm3.Connection = Connessione
                rst1 = cmm3.ExecuteReader
            End If

            ''query per la ricerca della prima nota.
            Do While rst1.Read
                dp = 0
                du = 0
                CodSocMov = rst1("CodiceSocioMov")
                Movim = rst1("Movimento")
                y = rst1("ImportoMov")
                MotMov = rst1("MotivoMov")
                DaMov = rst1("DataMov")
                docMov = rst1("DocumentoMov")
                TipMov = rst1("TipoMov")
                NumAss = rst1("NumeroAssegno")
                AnnoGest = rst1("AnnoGestione")
                CodGrup = rst1("CodiceGruppo")
                DescrizDoc = rst1("Documento")
                movimento(nmt) = TipMov
                lun = Len(TipMov)
                ' A zero or non-numeric amount becomes "0", so the totals never add a non-numeric
                ' value.
                If Val(y) = 0 Then y = "0"
                ' Only the last character of TipMov decides: "E" counts as income, "U" as expense,
                ' anything else adds to neither total. An empty TipMov gives lun 0 and adds to
                ' neither total.
                If lun > 0 AndAlso Mid(TipMov, lun, 1) = "E" Then
                    dp = y
                    TotaleEntrate = TotaleEntrate + y
                End If
                If lun > 0 AndAlso Mid(TipMov, lun, 1) = "U" Then
                    du = y
                    TotaleUscite = TotaleUscite + y
                End If
                'aggiunto 8 aprile 2012 per formattaggio delle date con il 2000
                cifra = dp
                ' With a period as decimal separator, 1234.5 becomes "1,234.50", which the padding
                ' below turns into a 10-character field.
                dp = Format(cifra, "##,##0.00")
                cifra = du
                du = Format(cifra, "##,##0.00")
                ' DaMov is assumed to be laid out as day/month/year, so "05/03/2012" becomes
                ' "2012/03/05".
                dataMov = Right(DaMov, 4) & "/" & Mid(DaMov, 4, 2) & "/" & Left(DaMov, 2)
                While Len(dp) < 10
                    dp = " " & dp
                End While
                While Len(du) < 10
                    du = " " & du
                End While
                ' The date, income and expense are separated by "|", which the copy loop below
                ' relies on when it splits the line.
                w = "|         " & dataMov & "|" & dp & " | " & du & " | "
                Riordin.ListBox1.Items.Add(w)
                RigA += 1
            Loop
        Loop
        '********************************************
        '   CICLO DI LETTURA
        '        nel VOICE
        '*********************************************

        Dip = RigA - 4
        RigA = 4

        For k = 1 To Dip
            ' ListBox items are zero-based, hence k - 1.
            MioDato = Riordin.ListBox1.Items(k - 1)
            ' The line starts with "|", so elem(0) is empty, elem(1) holds the date, and elem(2)
            ' and elem(3) hold the padded amounts.
            elem = Split(MioDato, "|")
            NumElem = UBound(elem)
            dataMov = Trim(elem(1))
            ' Reverses the earlier reordering: "2012/03/05" becomes "05/03/2012".
            DaMov = Right(dataMov, 2) & "/" & Mid(dataMov, 6, 2) & "/" & Left(dataMov, 4)
            dp = elem(2)
            du = elem(3)
            w = "|         " & DaMov & " | " & dp & "| " & du & "| "
            Resocont.ListBox2.Items.Add(w)
            RigA += 1
        Next

        w = "------------------------------------------------------"
        Resocont.ListBox2.Items.Add(w)
        RigA += 1
        cifra = TotaleEntrate
        ' The totals were summed unformatted and are formatted and padded here just as each row
        ' was.
        TotaleEntrate = Format(cifra, "##,##0.00")
        cifra = TotaleUscite
        TotaleUscite = Format(cifra, "##,##0.00")
        While Len(TotaleEntrate) < 10
            TotaleEntrate = " " & TotaleEntrate
        End While
        While Len(TotaleUscite) < 10
            TotaleUscite = " " & TotaleUscite
        End While
        w = "|     TOTALE         | " & TotaleEntrate & " |  " & TotaleUscite & " | "
        Resocont.ListBox2.Items.Add(w)
        RigA += 1
        ' After the total line, RigA is one more than the number of lines in ListBox2.
        Resocont.Label3.Text = RigA
        Resocont.Command9.Visible = True

        Finally
        Connessione.Close()
        ' ConnessioneP is closed only in the "KO" case, the only branch that opens it.
        If annog = "KO" Then
            ConnessioneP.Close()
        End If
        End Try

    End Sub


End Module
