' Builds a monthly income and expense report for the month picked in Resocont.ListBox1 and also
' provides two single-record lookups. singolo_mese reads all PrimaNota rows of the year typed in
' TextBox2 and keeps those whose DataMov falls in the chosen month. It groups them by Movimento
' into numbered slots, summing amounts into an income column or an expense column. It writes
' aligned text rows to ListBox2, then writes balances to text boxes, with one balance also using
' Totale after conteggi_CCP runs. The shared Connessione and rst are closed and reopened around
' each query.
Imports System.Data.OleDb
Partial Module Module1


    ''' <summary>
    ''' Reads the selection, exits early for non-month rows, accumulates per-movement totals, prints
    ''' them and finally fills the balance text boxes.
    ''' </summary>
    Sub singolo_mese()
        Dim Totmese
        Dim Totmese2
        Dim importo()
        Dim mese
        Dim desc_mov()
        Dim importo2()
        Dim i As Integer
        ' Slots are 1-based and shared by index: slot n of importo, importo2 and desc_mov all
        ' describe the same movement code.
        ReDim importo(1000) ' entrate
        ReDim importo2(1000) ' uscite
        ReDim desc_mov(1000)

        ANNOCORR = Resocont.TextBox2.Text
        MioDato = Resocont.ListBox1.SelectedItem 'contiene la voce da cercare 
        Resocont.ListBox3.Items.Add(MioDato)
        Resocont.ListBox3.Visible = True


        ' The selected item holds fields separated by "|", and the trimmed second field is the
        ' label, so "x | Marzo" gives vocex "Marzo".
        elem = Split(MioDato, "|")
        NumElem = UBound(elem)
        vocex = Trim(elem(1)) 'stringa effettiva da ricercare nella stringa del mese

        ' The selected item was already echoed into ListBox3 before these exits, so non-month rows
        ' leave only that trace.
        If Trim(vocex) = "RESIDUO A.P." Then
            Exit Sub
        End If

        If Trim(vocex) = "TOTALI" Then
            Exit Sub
        End If

        For P = 1 To 100
            importo(P) = 0
            importo2(P) = 0
        Next P

        If vocex = "Anno Prec." Then
            Exit Sub
        End If

        Resocont.ListBox2.Items.Clear()
        Resocont.ListBox2.Visible = True
        Resocont.ListBox2.Width = 660
        Resocont.ListBox2.Height = 370
        Resocont.ListBox2.Location = New System.Drawing.Point(240, 40)
        Resocont.ListBox2.Visible = True
        mese = 0
        ' Any label that is not an Italian month name leaves mese at 0.
        If vocex = "Gennaio" Then mese = 1
        If vocex = "Febbraio" Then mese = 2
        If vocex = "Marzo" Then mese = 3
        If vocex = "Aprile" Then mese = 4
        If vocex = "Maggio" Then mese = 5
        If vocex = "Giugno" Then mese = 6
        If vocex = "Luglio" Then mese = 7
        If vocex = "Agosto" Then mese = 8
        If vocex = "Settembre" Then mese = 9
        If vocex = "Ottobre" Then mese = 10
        If vocex = "Novembre" Then mese = 11
        If vocex = "Dicembre" Then mese = 12

        ' Months later than d.Month skip the query and the table and go straight to the balance
        ' section.
        If mese > d.Month Then GoTo vai

        ' Closing first lets Open succeed even if the shared connection was left open.
        Connessione.Close()

        ' nmt counts matching rows, nt counts distinct movement slots in use, and nnt is the slot
        ' of the current row.
        nmt = 0
        nnt = 0
        Totmese = 0
        Totmese2 = 0
        nt = 0

        ' Only the year and the "Vers.Cont." exclusion are filtered in SQL, and the month is
        ' checked per row below.
        Dim cmd As OleDbCommand = New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione='" & Val(ANNOCORR) & "' " & "and PrimaNota.DocumentoMov<>'" & "Vers.Cont." & "'")

        Connessione.Open()
        ' eseguo ora la query per definire il record set rst di uso generale
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()

        Do While rst.Read()

            DaMov = rst.Item("DataMov")
            ' DataMov is read as dd/mm/yyyy text, with characters 4–5 taken as the month and 7–10
            ' as the year.
            If Val((Mid(DaMov, 4, 2))) <> Val(mese) Then GoTo salta
            If Val((Mid(DaMov, 7, 4))) <> Val(ANNOCORR) Then GoTo salta

            nmt = nmt + 1

            CodSocMov = rst.Item("CodiceSocioMov")
            Movim = rst.Item("Movimento")
            ImMov = rst.Item("ImportoMov")
            MotMov = rst.Item("MotivoMov")
            docMov = rst.Item("DocumentoMov")
            TipMov = rst.Item("TipoMov")
            NumAss = rst.Item("NumeroAssegno")
            AnnoGest = rst.Item("AnnoGestione")
            CodGrup = rst.Item("CodiceGruppo")
            DescrizDoc = rst.Item("Documento")
            lun = Len(TipMov)
            ' qui preparo i totali 
            For i = 1 To nmt 'i= conta i movimenti -1
                If CdMovimento(nvt, i) = Movim Then
                    nnt = i
                    If Val(nt) < Val(i) Then nt = i
                    GoTo fine
                End If
            Next i


            ' A new code takes the next free slot, and its description comes from the first row
            ' seen with that code.
            nt = nt + 1
            nnt = nt
            CdMovimento(nvt, nnt) = Movim
            desc_mov(nnt) = MotMov

fine:
            ' The last character of TipoMov picks the column. A row of 50.00 whose TipoMov ends in
            ' "E" adds 50.00 to importo(nnt) and Totmese. A row with any other final letter keeps
            ' its slot but adds nothing.
            If Mid(TipMov, lun, 1) = "E" Then
                importo(nnt) = importo(nnt) + ImMov
                Totmese = Totmese + ImMov
            End If

            If Mid(TipMov, lun, 1) = "U" Then
                importo2(nnt) = importo2(nnt) + ImMov
                totmese2 = totmese2 + ImMov
            End If
salta:
        Loop

        w = "                                   RESOCONTO mese di " & vocex
        Resocont.ListBox2.Items.Add(w)
        RigA = RigA + 1
        w = "____________________________________________________________________________________________________"
        Resocont.ListBox2.Items.Add(w)
        RigA = RigA + 1
        w = "|    DESCRIZIONE MOVIMENTI                          |   ENTRATE  |   USCITE   |"
        Resocont.ListBox2.Items.Add(w)
        RigA = RigA + 1

        ' With no slots used, a notice replaces the table and the totals line is skipped.
        If nt <= 0 Then
            w = "   "
            Resocont.ListBox2.Items.Add(w)
            RigA = RigA + 1
            w = "       ****  per questo mese non ci sono stati dei movimenti  ****"
            Resocont.ListBox2.Items.Add(w)
            RigA = RigA + 1
            GoTo vai
        End If


        ' Amounts become strings with thousands grouping and two decimals, left-padded to 10
        ' characters. Descriptions are right-padded to 50, so the "|" separators line up under the
        ' header.
        For P = 1 To nt

            cifra = importo(P)
            importo(P) = Format(cifra, "##,##0.00")
            cifra = importo2(P)
            importo2(P) = Format(cifra, "##,##0.00")
            cifra = Totmese
            Totmese = Format(cifra, "##,##0.00")
            cifra = Totmese2
            Totmese2 = Format(cifra, "##,##0.00")

            Do While Len(importo(P)) < 10
                importo(P) = " " & importo(P)
            Loop

            Do While Len(importo2(P)) < 10
                importo2(P) = " " & importo2(P)
            Loop

            Do While Len(desc_mov(P)) < 50
                desc_mov(P) = desc_mov(P) & " "
            Loop

            w = "|" & desc_mov(P) & " | " & importo(P) & " | " & importo2(P) & " | "

            Resocont.ListBox2.Items.Add(w)
            RigA = RigA + 1

        Next P

        ' Totals are padded the same way to fit the ENTRATE and USCITE columns.
        Do While Len(Totmese) < 10
            Totmese = " " & Totmese
        Loop

        Do While Len(Totmese2) < 10
            Totmese2 = " " & Totmese2
        Loop
        w = "____________________________________________________________________________________________________"
        Resocont.ListBox2.Items.Add(w)
        RigA = RigA + 1


        w = "|    T O T A L E   M E S E                          |" & Totmese & "  | " & Totmese2 & " | "
        Resocont.ListBox2.Items.Add(w)
        RigA = RigA + 1

' Every path that reaches here shows RigA, the running count of lines added, which this method
' never resets.
vai:
        Resocont.Label3.Text = RigA

        ' The month balance is income minus expenses, shown in both TextBox13 and TextBox14.
        cifra = Totmese - Totmese2
        Resocont.TextBox13.Text = Format(cifra, "##,##0.00")
        Resocont.TextBox14.Text = Format(cifra, "##,##0.00")

        ' provenienza and ModuloVariabili.mese are set before conteggi_CCP, and Totale is read
        ' only after that call.
        provenienza = "SingoloMes"
        ModuloVariabili.mese = mese
        Call conteggi_CCP()

        ' TextBox10 shows the month balance minus Totale, and TextBox11 shows Totale itself.
        cifra = Totmese - Totmese2 - Totale
        Resocont.TextBox10.Text = Format(cifra, "##,##0.00")

        cifra = Totale
        Resocont.TextBox11.Text = Format(cifra, "##,##0.00")
    End Sub

   
    ''' <summary>
    ''' Fetches the GruppoMov row for gruppo through a parameter. If several rows match, the last
    ''' one read wins, and if none match, CodGrupMov and DescGrupMov keep their earlier values.
    ''' </summary>
    Sub CercaGruppoMovim()
        Connessione.Close()
        Dim cmd As OleDbCommand = New OleDbCommand("SELECT * From GruppoMov Where GruppoMov.CodiceGruppo=?")
        cmd.Parameters.AddWithValue("?", Convert.ToString(gruppo))
        Connessione.Open()
        ' eseguo ora la query per definire il record set rst di uso generale
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        Do While rst.Read()
            CodGrupMov = rst.Item("CodiceGruppo")
            DescGrupMov = rst.Item("DescrizioneGruppo")
        Loop
        Connessione.Close()
    End Sub
    ''' <summary>
    ''' Same pattern on ConnessioneS for the member code in Socio. nomsocio keeps its previous value
    ''' when no row matches.
    ''' </summary>
    Sub cercaNomeSocio()
        ConnessioneS.Close()
        Dim cmd1 As OleDbCommand = New OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
        cmd1.Parameters.AddWithValue("?", Convert.ToString(Socio))
        ConnessioneS.Open()
        cmd1.Connection = ConnessioneS
        rst1 = cmd1.ExecuteReader()
        Do While rst1.Read()
            nomsocio = rst1.Item("NomeSocio")
        Loop
        ConnessioneS.Close()
    End Sub
End Module
