Imports System.Data.OleDb
Partial Public Class Resocont
    Inherits System.Windows.Forms.Form

    Sub carica_combonote()
        Dim comandon As OleDb.OleDbCommand
        comandon = New OleDbCommand("SELECT * From noteprest")
        Connessione.Open()
        comandon.Connection = Connessione
        rst = comandon.ExecuteReader
        While rst.Read()
            NumePre = rst("CodicePrest")
            NotaPre = rst("Notaprest")
            VoceCosti = rst("VoceCostoPrest")
            TipoPre = rst("Movimento")
            ' Each item reads "code * note * cost item".
            w = NumePre + " * " + NotaPre + " * " + VoceCosti
            ComboBox1.Items.Add(w)
        End While
        Connessione.Close()
    End Sub

    Private Sub Chiudigestione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudigestione.Click
        ' provenienza is set before the transfer screen is shown.
        provenienza = "RESOCONTO"
        TrasfPrimNota.Show()
        Me.Hide()
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only under action "SOTCONT" does a choice build the report. The list is hidden after any
        ' selection.
        If Azione = "SOTCONT" Then
            vocex = ComboBox1.SelectedItem
            resocontoNote()
        End If
        ComboBox1.Visible = False

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Writing the date into TextBox5 raises TextBox5_TextChanged, which reloads the data for
        ' that date.
        TextBox5.Text = CDate(DateTimePicker1.Text)
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        da = TextBox5.Text
        LannoA = "NO"
        TextBox2.Text = da.Year

        ' Only a year different from that of d is looked up. LannoA becomes "SI" only when
        ' cercalanno leaves annog at "KO".
        If da.Year = d.Year Then
        Else
            cercalanno()
            If annog = "KO" Then
                LannoA = "SI"
            Else
                LannoA = "NO"
            End If
        End If

        ' The detail lists and Command9 are hidden before MovGiorno refills the day view.
        ListBox2.Items.Clear()
        ListBox2.Visible = False
        ListBox3.Items.Clear()
        ListBox3.Visible = False
        Command9.Visible = False
        MovGiorno()
    End Sub

    Private Sub Cancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancella.Click
        ' The button colour is the mode flag. Red enters selection mode and GreenYellow leaves it.
        ' Any other colour does nothing.
        If Cancella.BackColor = Color.Red Then
            Cancella.BackColor = Color.GreenYellow
            ListBox1.BackColor = Color.Yellow
            ' provenienza is set only when entering selection mode.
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
        ' The daily section of the manual is opened only when Label7 reads "-Giorno".
        If Label7.Text = "-Giorno" Then MANUALE.ResocontoGiornaliero()
    End Sub

#Region "RESOCONTOX ANNUALE -----------------------------------"
    Sub resocontoX()
        Dim comm As OleDb.OleDbCommand
        Dim comm1 As OleDb.OleDbCommand
        Dim saldo As Double = 0.0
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

        For ng As Integer = 1 To 20
            DifferenzaP(ng) = 0
            ImPentr(ng) = 0
            ImpUscit(ng) = 0
        Next
        ' Clears 100 x 1000 cells in each array, starting at index 1.
        For nnnn As Integer = 1 To 100
            For mmmm As Integer = 1 To 1000
                UsciTot(nnnn, mmmm) = 0
                EntrTot(nnnn, mmmm) = 0
            Next
        Next
        ANNOCORR = TextBox2.Text
        datacontr1 = "01/01/" & ANNOCORR
        datacontr2 = "31/12/" & ANNOCORR
        ' When LannoA is "SI", the year is read from its own file ArchivioConteggi<year>.mdb.
        If LannoA = "SI" Then
            Archivio = "ArchivioConteggi" & ANNOCORR & ".mdb"
            apreconnessioneP()
            controllofile()
        End If
        ' Closed before reopening, because Open on an OleDbConnection that is already open throws.
        Connessione.Close()
        TotaleEntrateP = 0
        TotaleUsciteP = 0
        comm = New OleDbCommand("SELECT * From VoceMov")
        Connessione.Open()
        comm.Connection = Connessione
        rst = comm.ExecuteReader
        ' One pass per cost item resets that item's totals. Afterwards nvt holds the number of
        ' items read.
        While rst.Read()
            nvt = nvt + 1
            nnt = 1
            nmt = 1
            Voce = rst("VoceCostoMov")
            vocer(nvt) = Voce
            TotaleEn(nvt) = 0
            TotaleUs(nvt) = 0
            DifferenzaP(nvt) = 0
            nnv(nvt) = 0
            EntrTot(nvt, nnt) = 0
            UsciTot(nvt, nnt) = 0
        End While

        ' From here every movement adds into DifferenzaP(1), not into a per-item slot.
        nvt = 1
        comm1 = New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.AnnoGestione=?")
        ' Val drops leading spaces and any trailing non-numeric text, so only the numeric year is
        ' passed to the query.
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
            ' Movements whose AnnoGestione is later than the chosen year are skipped.
            If Val(AnnoGest) > Val(annocorr) Then
            Else
                CODICE = Movim
                'NOTE----------------
                trova_notaprest()
                ImPentr(nmt) = 0
                ImpUscit(nmt) = 0

                ' An empty or non-numeric amount is turned into "0" so the sums below get a
                ' number.
                If Val(ImMov) = 0 Then ImMov = "0"

                ' The last character of TipMov decides the side: "E" adds to income, "U" to
                ' expenses, and any other ending is counted in neither. TipMov must not be empty,
                ' since Mid with a start of 0 raises an error.
                If Mid(TipMov, lun, 1) = "E" Then
                    ImPentr(nmt) = ImMov
                    ' Dots are stripped before summing, so "1.234,50" becomes "1234,50".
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

                cifra = TotaleEntrateP - TotaleUsciteP
                saldo = Format(cifra, "##,##0.00")
            End If
        End While
    End Sub

    ''' <summary>
    ''' nmt is set back to 1 for every matching note row, and nnt counts them.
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
            codici(nnt) = NumePre
        End While
    End Sub
#End Region


#Region "LIQUIDITA()------------------"
    Sub PulisciLiguidita()
        cifra = 0
        ' Shows zero as "0.00", using the current culture's separators.
        TextBox1.Text = Format(cifra, "##,##0.00")
        TextBox10.Text = Format(cifra, "##,##0.00")
        TextBox11.Text = Format(cifra, "##,##0.00")
        TextBox12.Text = Format(cifra, "##,##0.00")
        TextBox13.Text = Format(cifra, "##,##0.00")

    End Sub
#End Region


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RendicontoCassa.PulisciLabel()

        RendicontoCassa.Label249.Text = TextBox2.Text
        RendicontoCassa.Conteggi()
        RendicontoCassa.Show()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' The chosen code stays in TextBox18. Double-clicking it brings the combo back for a new
        ' choice.
        TextBox18.Text = ComboBox2.Text
        ComboBox2.Visible = False
        TextBox18.Visible = True
        VerificaCodiceCassa()
    End Sub

    Private Sub TextBox18_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.DoubleClick
        ComboBox2.Text = ""
        TextBox18.Text = ""
        ComboBox2.Visible = True
        TextBox18.Visible = False

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' vocex must be set before resoconto_gruppi runs.
        vocex = ComboBox4.Text
        RifAnno.Visible = True
        resoconto_gruppi()
        led.Hide()
    End Sub


End Class
