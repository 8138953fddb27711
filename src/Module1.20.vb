' Builds the prima-nota listing and balances on the PrimNot form up to the cut-off date in
' TextBox8. PrimaNota rows pass through filters set by CheckBox3/4, Azione, provenienza, the radio
' buttons and the year and group boxes. Each kept row adds to the income or outgoing total by the
' last letter of TipMov. Rows of the year in TextBox14 are staged as star-joined lines in
' Riordin.ListBox1, then reread, padded and copied to PrimNot.ListBox2 and lineastampa. Finally,
' ContoCorrente amounts up to the same date are summed into Cassa, listed with their noteprest
' notes in ListBox3, and subtracted from the balance.
Partial Module Module1
    ''' <summary>
    ''' Needs Azione and provenienza set beforehand. rst1 must already hold a reader, because it is
    ''' closed before reuse.
    ''' </summary>
    Public Sub controlla_conti()

        PrimNot.ListBox2.Items.Clear()
        RigA = 0
        Dim ggC As Object = 0
        Dim Appoggio As Object = 0
        Dim dapCont As Object = ""
        Dim annoCorr As String
        Connessione.Close()

        ' ggC is E or U, or T (both) when neither radio button is set. It is matched against the
        ' last character of TipMov.
        If PrimNot.RadioButton1.Checked = True Then ggC = "E"
        If PrimNot.RadioButton2.Checked = True Then ggC = "U"
        If PrimNot.RadioButton1.Checked = False And PrimNot.RadioButton2.Checked = False Then ggC = "T"
        Riordin.ListBox1.Items.Clear()
        Dim tot As Object = 0
        Dim totu As Object = 0
        Dim cddc As Object = 0
        Dim imp As Object = 0
        ls = 1
        Connessione.Close()
        datacontr1 = PrimNot.TextBox8.Text
        ' For any other Azione, Appoggio stays 0.
        If Azione = "RICERCACOD" Then Appoggio = PrimNot.TextBox9.Text
        If Azione = "RICERCAGRU" Then Appoggio = PrimNot.TextBox15.Text
        If Azione = "RICERCAIMP" Then Appoggio = PrimNot.TextBox13.Text
        ' With CheckBox4 checked, every row is read, because the loop then keeps only Vers.Cont.
        ' rows.
        Dim Comd As New OleDb.OleDbCommand(If(PrimNot.CheckBox4.Checked = True, "SELECT * From PrimaNota", "SELECT * From PrimaNota Where PrimaNota.DocumentoMov<>'Vers.Cont.'"))
        Connessione.Open()
        Comd.Connection = Connessione
        rst = Comd.ExecuteReader
        While rst.Read = True
            CodSocMov = rst.Item("CodiceSocioMov")
            Movim = rst.Item("Movimento")
            ImMov = rst.Item("ImportoMov")
            MotMov = rst.Item("MotivoMov")
            DaMov = rst.Item("DataMov")
            docMov = rst.Item("DocumentoMov")
            TipMov = rst.Item("TipoMov")
            NumAss = rst.Item("NumeroAssegno")
            AnnoGest = rst.Item("AnnoGestione")
            codgrup = Rst.Item("CodiceGruppo")
            DescrizDoc = Rst.Item("Documento")
            If PrimNot.CheckBox4.Checked = True Then
                lun = Len(TipMov)
                ' Only outgoing cash deposits pass; the empty Then branch lets the row through.
                If docMov = "Vers.Cont." And Mid(TipMov, lun, 1) = "U" Then
                Else
                    GoTo Sa
                End If
            ElseIf PrimNot.CheckBox3.Checked = True Then
                If docMov = "Contanti" Then
                Else
                    GoTo Sa
                End If
            End If
            If CDate(DaMov) > CDate(DataContr1) Then GoTo Sa
            If Azione = "RICERCACOD" Then
                If Movim <> Appoggio Then GoTo Sa
            End If
            If Azione = "RICERCAIMP" Then
                If ImMov <> Appoggio Then GoTo Sa
            End If
            Dim annoRiC As Object = PrimNot.TextBox14.Text
            ' TUTTI skips the group and year filters and goes straight to the totals.
            If provenienza = "TUTTI" Then GoTo Fine
            If provenienza = "Contanti" Or provenienza = "Assegno" Or provenienza = "Bonifico" Then
                If Val(PrimNot.TextBox15.Text) <> 0 Then
                    If Val(CodGrup) <> Val(PrimNot.TextBox15.Text) Then GoTo Sa
                End If
            End If
            NRicevStra = rst.Item("RicevutaStra")
            If Val(AnnoGest) <> Val(annoRiC) Then GoTo Sa
            If provenienza = "ANNO" Then

            ElseIf provenienza = "Tutto" Then
                If Val(CodGrup) <> Val(PrimNot.TextBox15.Text) Then GoTo Sa
            Else
                lun = Len(TipMov)
                ' For any other provenienza, the document type must equal it and, unless ggC is T,
                ' the direction letter must match ggC.
                If docMov = provenienza And (ggC = "T" Or Mid(TipMov, lun, 1) = ggC) Then
                    If Val(PrimNot.TextBox15.Text) = 0 Then GoTo Fine
                    lun = Len(TipMov)
                    GoTo Fine
                Else
                    GoTo Sa
                End If

            End If
Fine:
            imp = ImMov
            ' Blank amounts count as zero. Dots are stripped as thousand separators, so 1.234,50
            ' becomes 1234,50 before it is added.
            If Trim(imp) = "" Then imp = "0"
            imp = Replace(imp, ".", "")
            lun = Len(TipMov)
            ' A final letter other than E or U adds to neither total.
            If Mid(TipMov, lun, 1) = "E" Then
                tot = tot + imp
            End If
            If Mid(TipMov, lun, 1) = "U" Then
                totu = totu + imp

            End If
            ' The boxes are refreshed after each kept row and end with the last row's figures.
            ' cddc keeps the balance as formatted text.
            cifra = tot - totu
            cddc = Format(cifra, "##,##0.00")
            cifra = tot
            PrimNot.TextBox7.Text = Format(cifra, "##,##0.00")
            PrimNot.TextBox17.Text = Format(cifra, "##,##0.00")
            cifra = totu
            PrimNot.TextBox11.Text = Format(cifra, "##,##0.00")
            PrimNot.TextBox18.Text = Format(cifra, "##,##0.00")
            PrimNot.TextBox6.Text = cddc
            PrimNot.TextBox39.Text = cddc
            ' Reorders dd/mm/yyyy text into yyyy/mm/dd, so the leading key compares in date order
            ' as text.
            DaMovi = Mid(DaMov, 7, 4) & "/" & Mid(DaMov, 4, 2) & "/" & Mid(DaMov, 1, 2)
            annoCorr = PrimNot.TextBox14.Text
            ' Rows dated outside the year in TextBox14 are not listed; TextBox22 gets the balance
            ' reached at that row instead.
            If Left(DaMovi, 4) <> annoCorr Then
                PrimNot.TextBox22.Text = cddc
            Else
                ' Amounts are right-aligned to 10 characters and reasons fixed at exactly 45,
                ' giving equal-width columns.
                While Len(ImMov) < 10
                    ImMov = " " & ImMov
                End While
                While Len(MotMov) < 45
                    MotMov = MotMov & " "
                End While
                If Len(MotMov) > 45 Then
                    MotMov = Left(MotMov, 45)
                End If
                CittaNCli = " "
                ' The split below relies on no field containing *.
                w = DaMovi & "*" & CodSocMov & "*" & Movim & "*" & TipMov & "*" & ImMov & "*" & MotMov & "*" & docMov & "*" & CittaNCli & "*" & NRicevStra
                Riordin.ListBox1.Items.Add(w)
                RigA = RigA + 1
                Riordin.TextBox1.Text = RigA
            End If
Sa:
        End While
        MioDato = ""
        ' With nothing staged, the current-account pass and hiding led are skipped too.
        If RigA = 0 Then GoTo Sala
        ' Dip is the count shown in Riordin.TextBox1; kj walks items 1 to Dip in ListBox1's order.
        Dip = Val(Riordin.TextBox1.Text)
        kj = 1
Ciccio:
        MioDato = Riordin.ListBox1.Items.Item(kj - 1)
        elem = Split(MioDato, "*")
        NumElem = UBound(elem)
        DaMovi = Trim(elem(0))
        CodSocMov = elem(1)
        Movim = elem(2)
        TipMov = elem(3)
        ImMov = elem(4)
        MotMov = elem(5)
        docMov = elem(6)
        CittaCl = elem(7)
        NRicevStra = elem(8)


        While Len(TipMov) < 6
            TipMov = TipMov & " "
        End While
        While Len(Codsocmov) < 5
            Codsocmov = " " & Codsocmov
        End While
        While Len(CittaCl) < 25
            CittaCl = CittaCl & " "
        End While
        ' Turns the yyyy/mm/dd key back into dd/mm/yyyy for display.
        DaMov = Mid(DaMovi, 9, 2) & "/" & Mid(DaMovi, 6, 2) & "/" & Mid(DaMovi, 1, 4)

        w = DaMov & "*" & Codsocmov & "*" & Movim & "*" & TipMov & "*" & ImMov & "*" & MotMov & "*" & docMov & "*" & CittaCl & "*" & NRicevStra
        PrimNot.ListBox2.Items.Add(w)
        ' lineastampa omits the receipt number and fills from index 1, so ls ends one past the
        ' last slot.
        lineastampa(ls) = DaMov & "*" & Codsocmov & "*" & Movim & "*" & TipMov & "*" & ImMov & "*" & MotMov & "*" & docMov & "*" & CittaCl
        PrimNot.TextBox19.Text = ls
        ls = ls + 1
        kj = kj + 1
        If kj <= Dip Then GoTo Ciccio
        If Azione <> "PRIMANOTA" Then PrimNot.ListBox2.Visible = True
        '                ''''''''''''''''''''''''''''''''''
        '                ''''''CONTROLLO CONTI CORRENTI''''''
        '                ''''''''''''''''''''''''''''''''''
12:
        Cassa = 0
        imp = 0
        rst1.Close()
        AnnoC = AnnoC
        Dim Comd1 As New OleDb.OleDbCommand("SELECT * From ContoCorrente")
        Comd1.Connection = Connessione
        rst1 = Comd1.ExecuteReader
55:     While rst1.Read = True
            DaMovCont = rst1.Item("DataMovContoC")
            MovimCont = rst1.Item("MovimentoConto")
            ImMovCont = rst1.Item("ImpoertMovContoC")
            NumAssCont = rst1.Item("Assegno")
            AnnoGestCont = rst1.Item("AnnoGestioneCont")
            ' Account movements after the cut-off date are ignored, as prima-nota rows are.
            If CDate(DaMovCont) > CDate(DataContr1) Then GoTo 88
            imp = ImMovCont
            imp = Replace(imp, ".", "")
            ' TextBox5 shows the unformatted running sum until it is formatted after the loop.
            Cassa = Cassa + imp
            PrimNot.TextBox5.Text = Cassa
            CODICE = MovimCont
            ' rst is closed first because the same variable holds the noteprest reader.
            rst.Close()
            Dim comd2 As New OleDb.OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
            comd2.Parameters.AddWithValue("?", Trim(CODICE))
            comd2.Connection = Connessione
            rst = comd2.ExecuteReader
            dapCont = ""
            While rst.Read = True
                NumePre = rst.Item("CodicePrest")
                NotaPre = rst.Item("Notaprest")
                VoceCosti = rst.Item("VoceCostoPrest")
                TipoPre = rst.Item("Movimento")
                ' Only an exact match with the untrimmed code sets the note, padded to 40. Without
                ' a match the note stays empty. The amount gains at most one leading space.
                If NumePre = CODICE Then
                    dapCont = NotaPre
                    While Len(dapCont) < 40
                        dapCont = dapCont & " "
                    End While
                    If Len(ImMovCont) < 10 Then
                        ImMovCont = " " & ImMovCont
                    End If
                End If
            End While
            w = DaMovCont & "*" & dapCont & "*" & ImMovCont
            PrimNot.ListBox3.Items.Add(w)
88:
        End While
        Connessione.Close()
        ' cddc holds formatted text here and is converted back to a number, giving the prima-nota
        ' balance less Cassa.
        cddc = cddc - Cassa
        cifra = cddc
        PrimNot.TextBox6.Text = Format(cifra, "##,##0.00")
        cddc = PrimNot.TextBox6.Text
        cifra = "0"
        cifra = Cassa
        PrimNot.TextBox5.Text = Format(cifra, "##,##0.00")
        If Azione <> "PRIMANOTA" Then PrimNot.ListBox2.Visible = True
        led.Hide()
Sala:
    End Sub
End Module
