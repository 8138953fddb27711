' Loads a chosen event into the payment form and, when the event is cancelled, switches the form
' to refunding its paid bookings. ApreEvento reads the event's titoli row, then uses two of its
' values as keys for the noteprest and gruppomov lookups, and fills the text boxes. For a
' cancelled event it calls trovapaganti, which fills ListBox4 and the PrenotPag count. Picking a
' line in ListBox4 then runs the refund chain. The remaining handlers keep the receipt fields in
' step: the non-member card text, the receipt toggle, the 2% POS fee and the refund code. They
' share state through fields such as evento, QuotaTitol, MaggiorCam, cifra and PrenotPag.
Imports System.Data.OleDb

Partial Public Class Contr_Soci
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs evento set beforehand. The titoli query must run first, because the DescrTitol and
    ''' codGruppoMov it fills are the keys of the later noteprest and gruppomov queries.
    ''' </summary>
    Public Sub ApreEvento()

        ' The picture path is the logos folder plus the event code: for evento "E12" it is
        ' cartelloghi\E12.jpg.
        Dim strFileF As String = cartelloghi & "\" & evento & ".jpg"

        'Chiave di scrittura dello IBAN da ModuloVariabili
        TextBox49.Text = IBAN_CE

        ' Dir returns an empty string when no file matches, so the built-in FotoEve picture is
        ' shown instead. The separator replace keeps the path valid where the platform separator
        ' is not a backslash.
        If Dir(strFileF) <> "" Then
            ' Il percorso esiste.
            Me.EVENTOSCELTO.Image = Image.FromFile(Replace(strFileF, "\", IO.Path.DirectorySeparatorChar))
        Else
            ' Il percorso non esiste.
            Me.EVENTOSCELTO.Image = My.Resources.Resources.FotoEve
        End If

        'trovare il Codice Moviementi e La descizione  e la Quota Individuale nella Tabella titoli
        Connessione.Close()

        Dim Command1 As OleDbCommand = New OleDbCommand("SELECT * From titoli Where titoli.CodiceMov=?")
        ' A Nothing evento is sent as an empty string.
        Command1.Parameters.AddWithValue("@CodiceMov", If(evento, ""))

        ' Opening an already open OleDbConnection throws, which is why the connection is closed
        ' just before this.
        Connessione.Open()
        Command1.Connection = Connessione
        rst = Command1.ExecuteReader
        Do While rst.Read()

            ' The fields are cleared and refilled for each row, so the last matching row wins. If
            ' no row matches, they keep the values left by the previous event.
            Titolo = ""
            DescrTitol = ""
            QuotaTitol = ""
            codGruppoMov = ""
            MezTrasp = ""
            OblMezzo = ""
            ScontSocio = ""
            ExtEta = ""
            ExtImporto = ""
            AnnoEsercizio = ""
            QuoAccEve = ""
            MaggiorCam = ""
            Titolo = rst("CodiceMov")
            DescrTitol = rst("NotaMov")
            QuotaTitol = rst("Costo")
            codGruppoMov = rst("VoceCostoMov")
            MezTrasp = rst("Automezzo")
            OblMezzo = rst("ObligoTrasporto")
            ScontSocio = rst("ScontoSoci")
            ExtEta = rst("EtaExtra")
            ExtImporto = rst("ImportoExtra")
            AnnoEsercizio = rst("AnnoEserc")
            QuoAccEve = rst("QuotaAcconto")
            MaggiorCam = rst("Maggiorazione")

        Loop

        ' The noteprest lookup is keyed by the event's NotaMov value, so that column holds a
        ' prestation code. It reuses the connection opened above.
        Dim Command3 As OleDbCommand = New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        Command3.Parameters.AddWithValue("@CodicePrest", If(DescrTitol, ""))

        Command3.Connection = Connessione
        rst1 = Command3.ExecuteReader
        Do While rst1.Read()

            NumePre = ""
            NotaPre = ""
            VoceCosti = ""
            TipoPre = ""
            NumePre = rst1("CodicePrest")
            NotaPre = rst1("Notaprest")
            VoceCosti = rst1("VoceCostoPrest")
            TipoPre = rst1("Movimento")
            TextBox17.Text = NumePre & " - " & NotaPre

        Loop

        ' Val turns an empty, non-numeric or negative cost into a value of zero or less, and the
        ' quota then becomes "0" so it shows as 0.00.
        If Val(QuotaTitol) <= 0 Then
            QuotaTitol = "0"
        End If

        cifra = QuotaTitol
        ' Format uses the current culture's separators: under Italian settings, 1234,5 becomes
        ' 1.234,50.
        TextBox20.Text = Format(cifra, "##,##0.00")
        TextBox24.Text = codGruppoMov

        TextBox26.Text = ScontSocio
        ' The extra age is shown only when the deposit quota is zero or empty. Otherwise TextBox27
        ' keeps whatever text it had.
        If Val(QuoAccEve) = 0 Then
            TextBox27.Text = ExtEta
        End If
        TextBox28.Text = ExtImporto
        TextBox34.Text = AnnoEsercizio
        TextBox37.Text = QuoAccEve
        TextBox38.Text = MaggiorCam

        ' Looks up the description of the cost group. If no row matches, TextBox25 is left
        ' unchanged.
        Dim Command2 As OleDbCommand = New OleDbCommand("SELECT * From gruppomov Where gruppomov.CodiceGruppo=?")
        Command2.Parameters.AddWithValue("@CodiceGruppo", If(codGruppoMov, ""))

        Command2.Connection = Connessione
        rst2 = Command2.ExecuteReader
        Do While rst2.Read()

            TextBox25.Text = ""
            TextBox25.Text = rst2("DescrizioneGruppo")

        Loop

        ' Closed here because the cancellation branch below opens the connection again.
        Connessione.Close()

        ' An Automezzo value of "ANNULLATO" marks a cancelled event. trovapaganti then rebuilds
        ' ListBox4 and counts the paid bookings in PrenotPag.
        If MezTrasp = "ANNULLATO" Then

            ' trovare il Codice e la descizione  della Quota Individuale annullamenti
            trovapaganti()

            ' Overwriting DescrTitol with "RP02" makes the following lookup fetch that prestation
            ' instead of the event's own. Its code and note go to TextBox9 and TextBox10 as well
            ' as TextBox17.
            DescrTitol = "RP02"

            Connessione.Close()
            Dim command4 As OleDbCommand = New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
            command4.Parameters.AddWithValue("@CodicePrest", If(DescrTitol, ""))

            Connessione.Open()
            command4.Connection = Connessione
            rst2 = command4.ExecuteReader
            Do While rst2.Read()

                NumePre = ""
                NotaPre = ""
                VoceCosti = ""
                TipoPre = ""
                NumePre = rst2("CodicePrest")
                NotaPre = rst2("Notaprest")
                VoceCosti = rst2("VoceCostoPrest")
                TipoPre = rst2("Movimento")
                TextBox17.Text = NumePre & " - " & NotaPre
                TextBox9.Text = NumePre
                TextBox10.Text = NotaPre

            Loop

            ' With no paid bookings, the message is shown and Exit Sub skips the transport and
            ' visibility steps at the end. Otherwise the normal buttons are hidden, ListBox4 is
            ' shown and Azione becomes "ANNULLA".
            If PrenotPag = 0 Then
                Me.AnnullaEvento.Visible = True
                Label54.ForeColor = Color.Red
                ' Each Chr(13) starts a new line in the label.
                Label54.Text = " l'EVENTO * " & evento & "*" & (Chr(13)) & _
                               "       è stato ANNULLATO   " & (Chr(13)) & _
                               " Non ci sono  PRENOTAZIONI" & (Chr(13)) & _
                               "      da RIMBORSARE" & (Chr(13)) & _
                               " ALT    - per cambiare EVENTO " & (Chr(13)) & _
                               " CHIUDI - per USCIRE"
                AnnIns.Visible = True
                Exit Sub
            Else

                Label54.ForeColor = Color.Black
                Label54.Text = False
                Label1.Text = "ANNULLA L'EVENTO " & TextBox16.Text
                ListBox4.Visible = True
                VediElenco.Visible = False
                NonSoc.Visible = False
                Button2.Visible = False
                Button1.Visible = False
                Stampa.Visible = False
                TitoloEvent.Visible = False
                AnnStra.Visible = True
                USCITA.Visible = True
                Azione = "ANNULLA"
            End If

        End If

        ' Only "SI" turns on the transport box. A cancelled event carries "ANNULLATO", so it takes
        ' the Else branch and the transport fields are cleared and hidden.
        If MezTrasp = "SI" Then
            Me.CheckBox2.Checked = True
            Me.TextBox40.Text = OblMezzo
        Else
            Me.CheckBox2.Checked = False
            Me.TextBox40.Text = ""
            Me.Label48.Text = ""
            Me.TextBox40.Visible = False
            Me.Label48.Visible = False
        End If

        ' This layout runs for normal events and for cancelled events that have bookings to
        ' refund.
        TextBox25.Visible = True
        ComboBox4.Visible = False
        ComboBox2.Visible = False
        TextBox16.Visible = True
        Button9.Visible = True

        ModEve.Visible = True


        AnnIns.Visible = True
        CONFERMA.Visible = True
        CmdEsci.Visible = False

    End Sub

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged

        ' Items come from trovapaganti as "0012 - name - taxcode - amount". Split on "-" gives the
        ' booking number with a trailing space in elem(0) and the padded name in elem(1), which is
        ' trimmed. For four parts, NumElem is 3.
        MioDato = ListBox4.SelectedItem
        elem = Split(MioDato, "-")
        NumElem = UBound(elem)

        TextBox45.Text = elem(0)
        TextBox1.Text = Trim(elem(1))

        ' A new lookup: what the last one left (a booking found, inser "SI"; a non-member's "NONS"; a
        ' member's card on the receipt) would stop a non-member's booking being read, or take a member
        ' for a non-member.
        inser = "NO" : TextBox7.Text = "" : TextBox35.Text = ""
        trovanomesocio()

        ListBox4.Visible = False
        ' The revocation, the confirmation and the save run in this order for the selected
        ' booking. ConfermaAzione puts back the event's own movement code, so revoca sets the
        ' refund code again before the save.
        Call RevocaPren()
        ListBox4.Visible = True
        Call ConfermaAzione()
        Call revoca()
        Call salva_prenotazione()

    End Sub
    ''' <summary>
    ''' Reads every MovimentiEV row. All amounts are added to TotaIncas, but only rows with a
    ''' positive amount are counted in PrenotPag and listed in ListBox4.
    ''' </summary>
    Public Sub trovapaganti()
        numprenot = "" : DatVersEve = "" : CodClieEve = ""
        CodMoviEve = "" : ImpContEve = "" : MezzTraspEve = ""
        NumRegPriNot = "" : NomeNonSoc = "" : TeleNonSoc = ""
        StatoPrenot = ""

        ' Both connections are closed first, so the Open calls below and the per-row reopen of
        ' ConnessioneS start from a closed state.
        ConnessioneS.Close()
        ConnessioneE.Close()

        TotaIncas = 0 : import = 0 : numprenot = 0 : Prenotaz = 0 : totincas = 0 : PrenotPag = 0
        ListBox4.Items.Clear()

        Dim command As OleDbCommand = New OleDbCommand("SELECT * From MovimentiEV")

        ConnessioneE.Open()
        command.Connection = ConnessioneE
        rst = command.ExecuteReader
        Do While rst.Read()

            numprenot = rst("Prenotazione")
            DatVersEve = rst("DataVersamentoEV")
            CodClieEve = rst("CodiceSocioEV")
            CodMoviEve = rst("CodiveMovimentoEV")
            ImpContEve = rst("ImportoVersatoEV")
            MezzTraspEve = rst("MezzoTrasportoEV")
            NumRegPriNot = rst("NumRegistroPrimanota")
            NomeNonSoc = rst("NomeNonSocio")
            TeleNonSoc = rst("TelefonoNonSocio")
            StatoPrenot = rst("StatoPrenotazione")

            import = ImpContEve
            ' The dot thousands separator is removed for the list: "1.234,50" becomes "1234,50".
            import = Replace(import, ".", "")
            ' CSng follows the culture, so "1234,50" adds 1234.5 under Italian settings.
            TotaIncas = TotaIncas + CSng(import)

            ' Val stops at the comma: "1234,50" gives 1234 and is listed, while "0,50" gives 0 and
            ' is skipped.
            If Val(import) > 0 Then

                nome = ""
                ' "NONS" in the member code marks a non-member. For members, the name and tax code
                ' used in the list are those left in nomecli and CodFisCli after trovasoci.
                If CodClieEve = "NONS" Then
                    nome = NomeNonSoc
                    ' Name and tax code for the list only: TrovaNonSocio would write this person over
                    ' the booking shown in the form (the refund's name, phone, tax code).
                    Dim cmdN As New OleDbCommand("SELECT * From NonSoci Where NonSoci.NomeNSocio=?")
                    cmdN.Parameters.AddWithValue("?", nome & "")
                    ' ConnessioneS is opened for each row and closed again after the branch, so
                    ' the next row's lookup can open it.
                    ConnessioneS.Open() : cmdN.Connection = ConnessioneS : rst2 = cmdN.ExecuteReader
                    ' CodFisCli is cleared first, so a non-member with no NonSoci row gets an
                    ' empty tax code. With several rows, the last one wins.
                    nomecli = nome : CodFisCli = "" : While rst2.Read : CodFisCli = rst2("CodFisNSocio") : End While
                Else
                    ConnessioneS.Open()
                    NumSoc = CodClieEve
                    Call trovasoci()
                End If

                ConnessioneS.Close()
                PrenotPag = PrenotPag + 1

                ' The three checks run in sequence and pad to four digits: "7" becomes "0007" at
                ' the first check, and the later checks then see length 4 and skip it.
                If Len(numprenot) = 1 Then
                    numprenot = "000" & numprenot
                End If
                If Len(numprenot) = 2 Then
                    numprenot = "00" & numprenot
                End If
                If Len(numprenot) = 3 Then
                    numprenot = "0" & numprenot
                End If

                ' Names are padded to 24 characters so the columns line up. Longer names are not
                ' cut.
                While Len(nomecli) < 24

                    nomecli = nomecli & " "
                End While

                ' Only one space is added: "150,60" becomes " 150,60".
                If Len(import) < 10 Then
                    import = " " & import
                End If

                w = numprenot & " - " & nomecli & " - " & CodFisCli & " - " & import

                ListBox4.Items.Add(w)

            End If
        Loop

        ConnessioneE.Close()

    End Sub

    Private Sub TextBox47_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox47.Validated
    End Sub

    Private Sub TextBox48_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox48.Validated

        TextBox48.Text = UCase(TextBox48.Text)

        ' Joins TextBox47, characters 3 and 4 of TextBox23 and the upper-cased TextBox48: "15",
        ' "AB12" and "x" give "15-12/X".
        tessnons = TextBox47.Text & "-" & Mid(TextBox23.Text, 3, 2) & "/" & TextBox48.Text

        TextBox35.Text = tessnons

    End Sub

    ''' <summary>
    ''' Checking adds the single-room surcharge MaggiorCam and unchecking removes it, so the total
    ''' returns to its first value.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If CheckBox1.Checked Then
            CameraSing = "SI"
            cifra = Val(Val(TextBox13.Text)) + Val(MaggiorCam)
            TextBox13.Text = Format(cifra, "##,##0.00")
        Else
            CameraSing = "NO"
            cifra = Val(Val(TextBox13.Text)) - Val(MaggiorCam)
            TextBox13.Text = Format(cifra, "##,##0.00")


        End If

    End Sub

    Private Sub ListBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox6.SelectedIndexChanged

        CODICE = ListBox6.SelectedItem.ToString()
        ' The refund code is the first four characters of the item: "RP02 - ..." gives "RP02".
        TextBox9.Text = Mid(CODICE, 1, 4)

        ListBox6.Visible = False
        ' With the refund's code chosen the refund can be saved, also for a fully paid booking
        ' (whose lookup marked it saved).
        SALVACLI.Visible = True
        ' The single-room check and TextBox13 are reset, so the refund amount is entered from
        ' scratch.
        CheckBox1.Checked = False

        TextBox10.Focus()

        TextBox13.Text = ""

        TextBox13.Focus()

    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        ' The caption and colour follow the check state, with red meaning no receipt will be
        ' printed.
        If CheckBox8.Checked = True Then
            CheckBox8.ForeColor = Color.Black
            CheckBox8.Text = "Stampa la Ricevuta"
        End If
        If CheckBox8.Checked = False Then
            CheckBox8.ForeColor = Color.Red
            CheckBox8.Text = "Non Stampa la Ricevuta"
        End If

    End Sub


    ''' <summary>
    ''' The card fee is 2% of the amount. For 150.60 the fee is 3.01 and the total 153.61, shown
    ''' in TextBox13 and kept in Label58. The amount before
    ''' the fee is saved in ContributoAttivo so unchecking can restore it.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged

        If RadioButton6.Checked = True Then
            BoxPos.Visible = True

            ContributoAttivo = TextBox13.Text
            cifra = 0

            ' The "0" prefix lets an empty box convert to 0 instead of failing.
            cifra = Val(("0" & TextBox13.Text) * 2 / 100)

            Label57.Text = Format(cifra, "##,##0.00")
            SpePos = Label57.Text

            cifra = 0

            ' The fee label's text is converted back to a number and added to the amount.
            cifra = CSng("0" & TextBox13.Text) + Label57.Text

            Label58.Text = Format(cifra, "##,##0.00")

            TextBox13.Text = Format(cifra, "##,##0.00")

            Label13.Text = NumeroInLettere(TextBox13.Text)

            TotPos = Label58.Text

            ' Saving stays disabled until the POS payment is confirmed with Yes. Yes exits early
            ' so the restore block below is not run.
            SALVACLI.Enabled = False

            risposta = MsgBox(" ORA devi operare sun POS, digitare limporto sul Telefono dedicato " & (Chr(13)) & _
                              " Passa la carta Bancomat del SOCIO e fai digitare il PIN " & (Chr(13)) & _
                              " Se la Transazione è andata a buon fine, conferma con 'SI' e poi salvare " & (Chr(13)) & _
                              " Oppure potrai annullare con il 'NO' e scegliere una nuova modalità di pagamento ", vbYesNo)


            If risposta = vbYes Then
                SALVACLI.Enabled = True
                Exit Sub
            Else
                If risposta = vbNo Then
                    SALVACLI.Enabled = False
                    ' Unchecking here raises this handler again, which runs the restore block. On
                    ' return, this call also reaches the check below with Checked False and
                    ' restores the same values a second time.
                    RadioButton6.Checked = False

                End If

            End If

        End If

        If RadioButton6.Checked = False Then
            BoxPos.Visible = False
            ' Clears the fee and total and puts back the amount saved before the fee, so TextBox13
            ' returns to its value before the POS was chosen.
            Label57.Text = 0
            Label58.Text = 0
            TextBox13.Text = ContributoAttivo
            Label13.Text = NumeroInLettere(TextBox13.Text)

            TotPos = 0
            SpePos = 0
            AdPos = 0

            Exit Sub

        End If

    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ' The other payment modes hide the POS box and allow saving straight away.
        If RadioButton3.Checked = True Then
            BoxPos.Visible = False
            SALVACLI.Enabled = True
            Exit Sub
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged

        If RadioButton4.Checked = True Then
            BoxPos.Visible = False
            SALVACLI.Enabled = True
            Exit Sub
        End If

    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked = True Then
            BoxPos.Visible = False
            SALVACLI.Enabled = True
            Exit Sub
        End If
    End Sub

End Class
