' A cash report screen over an OleDb database. Each report button records its kind in Azione and
' usually in Label7.Text, hides the other choice panels through nascondi_scelte, then calls a
' report routine. Later clicks on ListBox1 and on the print options branch on Label7.Text, so that
' text has to be set before those clicks. Queries share the Connessione connection and the rst,
' rst1 and rst2 readers, and most of them close Connessione before opening it. Globals such as
' vocex, provenienza and ANNOCORR carry the chosen item, output mode and year into the called
' routines.
Imports System.Data.OleDb
Partial Public Class Resocont
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one ComboBox1 entry for each noteprest row, in the form code, " * ", note, " * ", cost
    ''' item. The whole string later becomes vocex when a note is chosen in SOTCONT mode.
    ''' </summary>
    Sub carica_combonote()
        Dim comandon As OleDb.OleDbCommand
        comandon = New OleDbCommand("SELECT * From noteprest")
        ' The caller closes Connessione first, because opening a connection that is already open
        ' raises an error.
        Connessione.Open()
        comandon.Connection = Connessione
        rst = comandon.ExecuteReader
        While rst.Read()
            NumePre = rst("CodicePrest")
            NotaPre = rst("Notaprest")
            VoceCosti = rst("VoceCostoPrest")
            TipoPre = rst("Movimento")
            w = NumePre + " * " + NotaPre + " * " + VoceCosti
            ComboBox1.Items.Add(w)
        End While
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' The two globals are set before leggi_primanota and TrasfPrimNota run. The form is hidden
    ''' rather than closed, so its fields keep their values.
    ''' </summary>
    Private Sub Chiudigestione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudigestione.Click
        provenienza = "RESOCONTO"
        AnnoR = TextBox2.Text
        leggi_primanota()
        TrasfPrimNota.Show()
        Me.Hide()
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Only in SOTCONT mode does the chosen entry start the note report. In every mode the
        ' combo hides itself after a choice.
        If Azione = "SOTCONT" Then
            vocex = ComboBox1.SelectedItem
            resocontoNote()
        End If
        ComboBox1.Visible = False

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' The picker writes TextBox5 from code, so TextBox5_TextChanged handles a picked date at
        ' once, while a typed date waits for Validated.
        TextBox5.Text = CDate(DateTimePicker1.Text)
    End Sub

    ''''UNA DATA SCRITTA A MANO SI CARICA UNA VOLTA, ALL'USCITA DALLA CASELLA
    Private Sub TextBox5_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Validated
        ' Runs only after the user has edited the box. Modified is cleared first because
        ' TextBox5_TextChanged returns early while Modified is set.
        If Not TextBox5.Modified Then Exit Sub
        TextBox5.Modified = False
        TextBox5_TextChanged(sender, e)
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Typing sets Modified, so a half-typed date is not processed on each keystroke.
        If TextBox5.Modified Then Exit Sub
        da = TextBox5.Text
        LannoA = "NO"
        ' TextBox2 takes the year of the date, and the reports read their year from TextBox2.
        TextBox2.Text = da.Year

        ' LannoA becomes "SI" only when the year differs from d's year and cercalanno leaves annog
        ' at "KO". resocontoX then opens the archive for that year.
        If da.Year = d.Year Then
        Else
            cercalanno()
            If annog = "KO" Then
                LannoA = "SI"
            Else
                LannoA = "NO"
            End If
        End If

        ' Any detail lists left open are cleared and hidden before MovGiorno lists the movements
        ' of the new day.
        ListBox2.Items.Clear()
        ListBox2.Visible = False
        ListBox3.Items.Clear()
        ListBox3.Visible = False
        Command9.Visible = False
        MovGiorno()
    End Sub

    Private Sub Cancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancella.Click
        ' The button's colour is its state. Red switches delete mode on (provenienza "CANCELLA",
        ' yellow list), GreenYellow switches it off, and any other colour does nothing.
        If Cancella.BackColor = Color.Red Then
            Cancella.BackColor = Color.GreenYellow
            ListBox1.BackColor = Color.Yellow
            provenienza = "CANCELLA"
            Cancella.Text = "Seleziona List"
        ElseIf Cancella.BackColor = Color.GreenYellow Then
            ListBox1.BackColor = Color.White
            Cancella.BackColor = Color.Red
            Cancella.Text = "Cancella movim."
        End If


    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        MANUALE.Show()
        MANUALE.Top = 0
        ' The day report is loaded into MANUALE only when the screen is showing a day (Label7
        ' reads "-Giorno").
        If Label7.Text = "-Giorno" Then MANUALE.ResocontoGiornaliero()
    End Sub

#Region "RESOCONTOX ANNUALE -----------------------------------"
    ''' <summary>
    ''' Writes the header to ListBox1 and zeroes the counters and totals. It then reads VoceMov to
    ''' list the cost items and scans that year's PrimaNota, summing entries and exits into
    ''' TotaleEntrateP and TotaleUsciteP. The balance in saldo stays local.
    ''' </summary>
    Sub resocontoX()
        Dim comm As OleDb.OleDbCommand
        Dim comm1 As OleDb.OleDbCommand
        Dim saldo As Double = 0.0
        ' Sized for ten items; the VoceMov loop enlarges it with ReDim Preserve when there are
        ' more.
        Dim vocer(10) As String
        ListBox1.ForeColor = Color.Red

        w = "                                        RESOCONTO CASSA  --  ANNO  " & TextBox2.Text
        ListBox1.Items.Add(w) : RigA = RigA + 1
        w = "   "
        ListBox1.Items.Add(w) : RigA = RigA + 1
        w = "-----------------------------------------------------------------------------------------------------------"
        ListBox1.Items.Add(w) : RigA = RigA + 1
        w = "                    *********************  ATTENDI  ___  CONTROLLO ARCHIVIO  **********************************"
        ListBox1.Items.Add(w)

        OGGETTORES = "RESOCONTO MOVIMENTI  ANNO "
        Totale = 0

        ANNOPRE.ListBox1.Items.Clear()
        ANNOPRE.Visible = False
        AnnoQue.ListBox1.Items.Clear()
        AnnoQue.Visible = False
        ListBox2.Visible = False
        ListBox3.Visible = False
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

        ' These loops reset slots 1 to 20 of the small arrays and a 100 by 1000 grid, which is
        ' 100,000 cells on each call.
        For ng As Integer = 1 To 20
            DifferenzaP(ng) = 0
            ImPentr(ng) = 0
            ImpUscit(ng) = 0
        Next
        For nnnn As Integer = 1 To 100
            For mmmm As Integer = 1 To 1000
                UsciTot(nnnn, mmmm) = 0
                EntrTot(nnnn, mmmm) = 0
            Next
        Next
        ANNOCORR = TextBox2.Text
        datacontr1 = "01/01/" & ANNOCORR
        datacontr2 = "31/12/" & ANNOCORR
        If LannoA = "SI" Then
            ' The archive name is "ArchivioConteggi" followed by the year and ".mdb". It is opened
            ' only when TextBox5_TextChanged has set LannoA to "SI".
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            apreconnessioneP()
            controllofile()
        End If
        ' Closed here so the Open below does not fail when controllofile or earlier code left the
        ' connection open.
        Connessione.Close()
        TotaleEntrateP = 0
        TotaleUsciteP = 0
        comm = New OleDbCommand("SELECT * From VoceMov")
        Connessione.Open()
        comm.Connection = Connessione
        rst = comm.ExecuteReader
        While rst.Read()
            ' Items are numbered from 1 in reading order, and each one zeroes its own slot in the
            ' per-item totals.
            nvt = nvt + 1
            nnt = 1
            nmt = 1
            Voce = rst("VoceCostoMov")
            If nvt > UBound(vocer) Then ReDim Preserve vocer(nvt)
            vocer(nvt) = Voce
            TotaleEn(nvt) = 0
            TotaleUs(nvt) = 0
            DifferenzaP(nvt) = 0
            nnv(nvt) = 0
            EntrTot(nvt, nnt) = 0
            UsciTot(nvt, nnt) = 0
        End While
        rst.Close()

        ' nvt is reset to 1, so every movement below adds into DifferenzaP(1) and not into its own
        ' item's slot.
        nvt = 1
        comm1 = New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione=?")
        ' OleDb matches "?" parameters by position. Val then CStr turns, for example, "2024 " into
        ' "2024".
        comm1.Parameters.AddWithValue("?", CStr(Val(annocorr)))
        comm1.Connection = Connessione
        rst2 = comm1.ExecuteReader

        While rst2.Read()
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
            ' Rows with a later year are skipped; with the equality filter in the query, this
            ' branch normally never fires.
            If Val(AnnoGest) > Val(annocorr) Then
            Else
                ' CODICE has to be set first, because trova_notaprest reads it for its query.
                CODICE = Movim
                'NOTE----------------
                trova_notaprest()
                ImPentr(nmt) = 0
                ImpUscit(nmt) = 0

                ' A non-numeric amount counts as zero.
                If Not IsNumeric(ImMov) Then ImMov = "0"

                ' The last character of TipoMov decides the case: "E" is an entry, "U" is an exit,
                ' and anything else adds to neither total.
                If Mid(TipMov, lun, 1) = "E" Then
                    ImPentr(nmt) = ImMov
                    ' Removing the dots strips thousands separators from the text form, so
                    ' "1.250,00" becomes "1250,00" before it is added.
                    ImPentr(nmt) = Replace(ImPentr(nmt), ".", "")
                    DifferenzaP(nvt) = DifferenzaP(nvt) + ImPentr(nmt)
                    TotaleEntrateP = TotaleEntrateP + ImMov
                End If
                If Mid(TipMov, lun, 1) = "U" Then
                    ImpUscit(nmt) = ImMov
                    ImpUscit(nmt) = Replace(ImpUscit(nmt), ".", "")
                    DifferenzaP(nvt) = DifferenzaP(nvt) - ImpUscit(nmt)
                    TotaleUsciteP = TotaleUsciteP + ImMov
                End If

                ' The balance is recomputed after every row, so after the loop it reflects all
                ' rows that were read.
                cifra = TotaleEntrateP - TotaleUsciteP
                saldo = Format(cifra, "##,##0.00")
            End If
        End While
        rst2.Close()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Runs on the connection the caller already opened and reads the noteprest rows whose code
    ''' matches CODICE. The last matching row's fields stay in NumePre, NotaPre, VoceCosti and
    ''' TipoPre. Each match adds one to nnt and sets nmt to 1, so resocontoX writes its amounts into
    ''' slot 1 of ImPentr and ImpUscit.
    ''' </summary>
    Sub trova_notaprest()
        Dim codici(100) As Object
        Dim comando As OleDb.OleDbCommand
        comando = New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        comando.Parameters.AddWithValue("?", Trim(CODICE))
        comando.Connection = Connessione
        rst1 = comando.ExecuteReader
        While rst1.Read()
            nnt = nnt + 1
            nmt = 1
            NumePre = rst1("CodicePrest")
            NotaPre = rst1("Notaprest")
            VoceCosti = rst1("VoceCostoPrest")
            TipoPre = rst1("Movimento")
            If nnt > UBound(codici) Then ReDim Preserve codici(nnt)
            codici(nnt) = NumePre
        End While
        ' The reader is closed here so the connection is free before resocontoX reads its next
        ' PrimaNota row.
        rst1.Close()
    End Sub
#End Region


#Region "LIQUIDITA()------------------"
    ''' <summary>
    ''' Writes zero, in the same "##,##0.00" pattern used across the form, into the five liquidity
    ''' boxes.
    ''' </summary>
    Sub PulisciLiguidita()
        cifra = 0
        TextBox1.Text = Format(cifra, "##,##0.00")
        TextBox10.Text = Format(cifra, "##,##0.00")
        TextBox11.Text = Format(cifra, "##,##0.00")
        TextBox12.Text = Format(cifra, "##,##0.00")
        TextBox13.Text = Format(cifra, "##,##0.00")

    End Sub
#End Region


    ''' <summary>
    ''' The labels are cleared and the year copied into Label249 before Conteggi runs, so the counts
    ''' are made for the year shown here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RendicontoCassa.PulisciLabel()

        RendicontoCassa.Label249.Text = TextBox2.Text
        RendicontoCassa.Conteggi()
        RendicontoCassa.Show()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' The chosen code moves to TextBox18, which takes the combo's place before
        ' VerificaCodiceCassa checks it.
        TextBox18.Text = ComboBox2.Text
        ComboBox2.Visible = False
        TextBox18.Visible = True
        VerificaCodiceCassa()
    End Sub

    Private Sub TextBox18_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.DoubleClick
        ' A double-click undoes the choice: both controls are emptied and the combo comes back for
        ' a new pick.
        ComboBox2.Text = ""
        TextBox18.Text = ""
        ComboBox2.Visible = True
        TextBox18.Visible = False

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' vocex gets the "code - description" text built by carica_gruppi.
        vocex = ComboBox4.Text
        TextBox7.Text = vocex
        RifAnno.Visible = True
        resoconto_gruppi()
        led.Hide()
    End Sub

#Region "SCELTA DEL RESOCONTO E STAMPA"
    ''' <summary>
    ''' Hides every panel that a report button may show, so each button starts from the same empty
    ''' screen and shows only its own controls.
    ''' </summary>
    Sub nascondi_scelte()
        Scelta.Visible = False : Mese.Visible = False : TRIMESTR.Visible = False
        voci.Visible = False : evento.Visible = False : ComboBox1.Visible = False
        ListBox2.Visible = False : ListBox3.Visible = False : Command9.Visible = False
        cancella_scelta()
    End Sub

    ''''RESOCONTO DI CASSA
    Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command8.Click
        Azione = "CASSA"
        nascondi_scelte()
        iniziacons()
        ' After the cash report, the note (Command6) and single item (Command14) reports become
        ' available.
        Command6.Visible = True : Command14.Visible = True
        resoconto()
    End Sub

    ''''RESOCONTO PER GRUPPI; SCEGLIENDO UN GRUPPO, "Dettaglio" NE MOSTRA I MOVIMENTI
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Azione = "GRUPPI"
        Label7.Text = Azione
        nascondi_scelte()
        carica_gruppi()
        evento.Visible = True
        Scelta.Visible = True
        Command10.Visible = True : Command11.Visible = True
        ' For example, month 3 gives "03 - " followed by nmese(3). The month buttons parse that
        ' "MM" prefix.
        TextBox6.Text = Format(d.Month, "00") & " - " & nmese(d.Month)
        ResocGruppiLineare()
    End Sub

    ''''RESOCONTO DI UN SOLO GRUPPO, SCELTO IN ComboBox4
    Private Sub Command11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command11.Click
        Azione = "SINGOLO GRUPPO"
        Label7.Text = Azione
        nascondi_scelte()
        carica_gruppi()
        evento.Visible = True
    End Sub

    ''''MOVIMENTI DI TUTTI I GRUPPI
    Private Sub Command10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command10.Click
        Azione = "GRUPPI-Movimenti"
        Label7.Text = Azione
        nascondi_scelte()
        resoconto_gruppi()
    End Sub

    Sub carica_gruppi()
        ComboBox4.Items.Clear()
        ' Closed first, since the connection may still be open from an earlier query.
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From GruppoMov")
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        While rst1.Read
            ComboBox4.Items.Add(rst1("CodiceGruppo") & " - " & rst1("DescrizioneGruppo"))
        End While
        Connessione.Close()
    End Sub

    ''''RESOCONTO MENSILE; IL MESE IN TextBox6 ("MM - Mese") SERVE AI MOVIMENTI DEL MESE
    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        Azione = "MENSILE"
        Label7.Text = Azione
        nascondi_scelte()
        Scelta.Visible = True
        Mese.Visible = True
        Command5.Visible = True
        caricamesi()
        TextBox6.Text = Format(d.Month, "00") & " - " & nmese(d.Month)
        resoconto_mese()
    End Sub

    ''''MESE - / +
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click, Button16.Click
        ' The month comes from the first two characters of TextBox6. Button16 adds one and
        ' Button15 subtracts one, and a result outside 1 to 12 stops here. So "12 - ..." plus one
        ' gives 13 and nothing happens, with no wrap into the next year.
        Dim m As Integer = Val(Mid(TextBox6.Text, 1, 2)) + IIf(sender Is Button16, 1, -1)
        If m < 1 Or m > 12 Then Exit Sub
        caricamesi()
        TextBox6.Text = Format(m, "00") & " - " & nmese(m)
        Label7.Text = "MENSILE-MovMese"
        If RadioButton2.Checked Then MovimentiMeseX() Else MovimentiMese()
    End Sub

    ''''MOVIMENTI DEL MESE: SOLO ENTRATE (RIEPILOGO PER CAUSALE) / SOLO USCITE
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click, RadioButton3.Click
        ' A click that leaves the button unchecked does nothing. sender is late-bound, so Checked
        ' is looked up at run time.
        If sender.Checked = False Then Exit Sub
        ListBox2.Items.Clear()
        ListBox2.Visible = False
        Label7.Text = "MENSILE-MovMese"
        If sender Is RadioButton2 Then MovimentiMeseX() Else MovimentiMese()
    End Sub

    ''''RESOCONTO TRIMESTRALE
    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        Azione = "TRIMESTRE"
        Label7.Text = Azione
        nascondi_scelte()
        TRIMESTR.Visible = True
    End Sub

    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click, RadioButton9.Click, RadioButton10.Click, RadioButton11.Click
        ' Any of the four quarter buttons clears the list and closes the connection before
        ' ResocontoTrim builds the quarter report.
        ListBox1.Items.Clear()
        Connessione.Close()
        ResocontoTrim()
    End Sub

    ''''RESOCONTO DI UNA NOTA (SOTTOCONTO) SCELTA IN ComboBox1
    Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command6.Click
        Azione = "SOTCONT"
        Label7.Text = Azione
        nascondi_scelte()
        ComboBox1.Items.Clear()
        Connessione.Close()
        carica_combonote()
        ComboBox1.Visible = True
    End Sub

    ''''RESOCONTO DI UNA SOLA VOCE (TextBox9 = NUMERO DELLA VOCE IN VoceMov)
    Private Sub Command14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command14.Click
        Azione = "VOCE"
        Label7.Text = Azione
        nascondi_scelte()
        voci.Visible = True
        ' Step 0 loads item 1 itself instead of moving away from it.
        TextBox9.Text = 1
        cambia_voce(0)
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click, Button20.Click
        cambia_voce(IIf(sender Is Button20, 1, -1))
    End Sub

    ''' <summary>
    ''' Counts the VoceMov rows and takes the item at position TextBox9 plus passo, counting from 1.
    ''' A target below 1 stops before the query. A target above the count stops after it, leaving
    ''' TextBox9 as it was. Example: with 5 items and TextBox9 at 5, the step +1 targets 6, n ends
    ''' at 5, and the routine exits.
    ''' </summary>
    Sub cambia_voce(ByVal passo As Integer)
        Dim n As Integer = 0
        If Val(TextBox9.Text) + passo < 1 Then Exit Sub
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From VoceMov")
        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader
        While rst1.Read
            n = n + 1
            If n = Val(TextBox9.Text) + passo Then vocex = rst1("VoceCostoMov")
        End While
        Connessione.Close()
        If Val(TextBox9.Text) + passo > n Then Exit Sub
        TextBox9.Text = Val(TextBox9.Text) + passo
        TextBox8.Text = vocex
        resoconto()
    End Sub

    ''''RESIDUO DEGLI ANNI PRECEDENTI IN TextBox15
    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        ' Emptied first so that unchecking leaves the box blank. ANNOCORR is set before
        ' ResiduoAnniPrec, which fills ResiduoPrecp.
        TextBox15.Text = ""
        If CheckBox2.Checked = False Then Exit Sub
        ANNOCORR = TextBox2.Text
        ResiduoAnniPrec()
        TextBox15.Text = Format(ResiduoPrecp, "##,##0.00")
    End Sub

    ''''CHIUDE IL DETTAGLIO
    Private Sub Command9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command9.Click, ListBox2.Click
        ' Clicking the detail list itself closes it the same way Command9 does.
        ListBox2.Visible = False
        ListBox3.Visible = False
        Command9.Visible = False
    End Sub

    ''''RIGA SCELTA: CANCELLAZIONE NEL GIORNALIERO, DETTAGLIO DELLA NOTA NEL RESOCONTO DI CASSA, DEL MESE NEL MENSILE
    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        MioDato = ListBox1.SelectedItem
        If Label7.Text = "-Giorno" And provenienza = "CANCELLA" Then
            ' A day row is split on "|": field 1 is the reason, field 2 the date, fields 3 and 4
            ' the amounts. Rows with fewer than six fields are ignored.
            elem = Split(MioDato, "|")
            If UBound(elem) < 5 Then Exit Sub
            datacontrll = Trim(elem(2))
            cmov = ""
            Connessione.Close()
            Dim cmd As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.DataMov=?")
            cmd.Parameters.AddWithValue("?", datacontrll)
            Connessione.Open()
            cmd.Connection = Connessione
            rst = cmd.ExecuteReader
            While rst.Read
                cifra = rst("ImportoMov")
                ' A record matches when the first 30 characters of the reason agree and the
                ' formatted amount equals either amount column. If several match, the last one
                ' read wins.
                If Mid(Trim(elem(1)), 1, 30) = Mid(rst("MotivoMov"), 1, 30) And (Trim(elem(3)) = Format(cifra, "##,##0.00") Or Trim(elem(4)) = Format(cifra, "##,##0.00")) Then
                    Socio = rst("CodiceSocioMov")
                    cmov = rst("Movimento")
                    ngruppo = rst("CodiceGruppo")
                End If
            End While
            Connessione.Close()
            ' No matching record means nothing to delete.
            If cmov = "" Then Exit Sub
            risposta = MsgBox("CANCELLO IL MOVIMENTO ? " & vbCr & Trim(elem(1)), MsgBoxStyle.YesNo, "CANCELLAZIONE MOVIMENTO")
            If risposta <> MsgBoxResult.Yes Then Exit Sub
            ' Finds the day movement and deletes it, then MovGiorno rebuilds the list so it no
            ' longer shows the deleted row.
            cercamovimentogiorno()
            CancellaRecord()
            MovGiorno()
        ElseIf Label7.Text = "CASSA" Then
            ' In the cash report the item name is the second "*" field of the chosen line.
            elem = Split(MioDato, "*")
            If UBound(elem) < 1 Then Exit Sub
            vocex = Trim(elem(1))
            ResocontoVoce()
        ElseIf Label7.Text = "MENSILE" And InStr(MioDato, "|") > 0 Then
            singolo_mese()
        End If
    End Sub

    Private Sub STAMPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STAMPA.Click
        SCEGLI.Visible = True
    End Sub

    ''''STAMPA DEL RESOCONTO A VIDEO SU EXCEL / PDF / STAMPANTE
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click, RadioButton5.Click, RadioButton6.Click
        ' The checked option picks the output mode in provenienza. Label7.Text then picks the
        ' print routine, and any other value falls to stampa_resoconto.
        If RadioButton4.Checked Then provenienza = "EXCEL"
        If RadioButton5.Checked Then provenienza = "PDF"
        If RadioButton6.Checked Then provenienza = "STAMPA"
        If Label7.Text = "CASSA" Then
            RendicontodiCassa_no()
        ElseIf Label7.Text = "GRUPPI" Then
            pdf_TotaliGruppi()
        ElseIf Label7.Text = "SINGOLO GRUPPO" Or Label7.Text = "GRUPPI-Movimenti" Then
            pdf_GruppoSingolo()
        ElseIf Label7.Text = "MENSILE" Then
            StampaMovimMese()
        ElseIf Label7.Text = "SOTCONT" Then
            Stampa_ResocNote()
        ElseIf Label7.Text = "-Giorno" Or Label7.Text = "MENSILE-MovMese" Then
            pdf_resoconto()
        Else
            stampa_resoconto()
        End If
        ' The choice is reset after printing, whatever routine ran.
        cancella_scelta()
    End Sub
#End Region

End Class
