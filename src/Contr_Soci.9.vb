' Part of a Windows form that records bookings and payments for an association's events, working
' against an event archive reached through ConnessioneE. Choosing an event in ComboBox2 builds the
' archive name and opens it. controlla_incasso then totals every payment row and counts the
' bookings. TrovaNomeNonSocio looks up a non-member and either loads an existing booking for
' editing or prepares a new one. The routines share module-level variables rather than parameters.
' The text "STOP PRENOTAZ" that controlla_incasso writes into Label17 is what TrovaNomeNonSocio
' later checks to refuse new bookings.
Imports System.Data.OleDb

Partial Public Class Contr_Soci
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rescans the whole MovimentiEV table to rebuild the collected total and the booking count,
    ''' and flags when the participant limit held in OblMezzo has been reached.
    ''' </summary>
    Public Sub controlla_incasso()
        ConnessioneE.Close()
        ListBox4.Items.Clear()
        TotaIncas = ""
        import = 0
        numprenot = 0
        Prenotaz = 0
        totincas = 0
        ConnessioneE.Close()
        Dim cmd As New OleDbCommand("SELECT * From MovimentiEV")
        ConnessioneE.Open()
        cmd.Connection = ConnessioneE
        ' The fields read on each pass overwrite shared variables, so after the loop they hold the
        ' values of the last row read.
        rst = cmd.ExecuteReader

        Do While rst.Read = True
            numprenot = ""
            DatVersEve = ""
            CodClieEve = ""
            CodMoviEve = ""
            ImpContEve = ""
            MezzTraspEve = ""
            NumRegPriNot = ""
            NomeNonSoc = ""
            TeleNonSoc = ""
            StatoPrenot = ""

            numprenot = rst("Prenotazione")
            DatVersEve = CStr(rst("DataVersamentoEV"))
            CodClieEve = CStr(rst("CodiceSocioEV"))
            CodMoviEve = CStr(rst("CodiveMovimentoEV"))
            ImpContEve = rst("ImportoVersatoEV")
            MezzTraspEve = CStr(rst("MezzoTrasportoEV"))
            NumRegPriNot = CStr(rst("NumRegistroPrimanota"))
            NomeNonSoc = CStr(rst("NomeNonSocio"))
            TeleNonSoc = CStr(rst("TelefonoNonSocio"))
            StatoPrenot = CStr(rst("StatoPrenotazione"))
            import = ImpContEve
            ' Dots are removed so a grouped amount such as 1.250,00 becomes 1250,00 before it is
            ' folded into TotaIncas.
            import = Replace(import, ".", "")
            TotaIncas = CSng(TotaIncas + import)
            cifra = TotaIncas
            Label20.Text = Format(cifra, "##,##0.00")
            ' Rows with movement code RP01, RP02 or AR02 do not count as bookings. For example,
            ' rows coded XX01, RP01 and XX02 give Prenotaz = 2.
            If CodMoviEve = "RP01" Or CodMoviEve = "RP02" Or CodMoviEve = "AR02" Then
                Prenotaz = Prenotaz
            Else
                Prenotaz = Prenotaz + 1

            End If

            TextBox41.Text = Prenotaz

        Loop
        ConnessioneE.Close()
        ' With no rows the total is still empty, so Val gives 0 and the label shows 0,00 instead
        ' of a blank.
        If Val(TotaIncas) = 0 Then TotaIncas = "0,00"
        cifra = TotaIncas
        Label20.Text = Format(cifra, "##,##0.00")
        ' This shows the Prenotazione value of the last row, or 0 when the table is empty.
        TextBox30.Text = numprenot
        ' The limit applies only when OblMezzo is positive. With OblMezzo = 40, a 40th counted
        ' booking already triggers the stop.
        If Val(OblMezzo) > 0 Then
            If Val(Prenotaz) >= Val(OblMezzo) Then
                provenienza = "STOP PRENOTAZ"
                Label17.Text = provenienza
                Label17.Visible = True
                Label37.Text = provenienza
                Label37.Visible = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Puts the form back into its starting state for a new entry: fields are cleared, amounts are
    ''' set to 0,00, the date is set to today and the action buttons are hidden.
    ''' </summary>
    Sub inizia()


        pulisci_text()
        CheckBox9.Visible = False
        CaricaListaNote()
        TextBox1.Visible = True
        TextBox8.Text = Now.Date
        TextBox9.Text = ""
        TextBox10.Text = ""
        Stampa.Visible = False
        MezzoSpost.Visible = False
        Label1.Text = "Inserimento donazioni o contributi volontari dei soci"
        provenienza = ""
        Label11.Text = provenienza
        AccVers.Visible = False
        CONFERMA.Visible = False
        Label47.Text = ""
        cifra = 0
        Label20.Text = Format(cifra, "##,##0.00")

        TextBox23.Text = anno
        CheckBox2.Checked = False
        cifra = 0
        TextBox20.Text = Format(cifra, "##,##0.00")
        cifra = 0
        TextBox13.Text = Format(cifra, "##,##0.00")
        cifra = 0
        TextBox17.Text = Format(cifra, "##,##0.00")
        cifra = 0
        TextBox38.Text = Format(cifra, "##,##0.00")

        cifra = 0
        TextBox26.Text = Format(cifra, "##,##0.00")
        cifra = 0
        TextBox27.Text = Format(cifra, "##,##0.00")
        cifra = 0
        TextBox28.Text = Format(cifra, "##,##0.00")

        TextBox24.Text = ""
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = True
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        TipoMov.Visible = True
        ' The single-room control appears only when a surcharge MaggiorCam is set.
        If Val(MaggiorCam) > 0 Then
            CamSing.Visible = True
        Else
            CamSing.Visible = False
        End If
        ComboBox5.Visible = False
        Label31.Visible = False
        passaggio = 0
        Arch = "NO"
        PrimSoc = 0
        TextBox39.Text = PrimSoc
        EVENTOSCELTO.Image = My.Resources.FotoEve
        Label44.Text = ""
        Label45.Text = ""
        CheckBox6.Checked = False
        Compagno.Visible = False
        Label37.Text = ""
        Label37.Visible = False
        TitoloEvent.Visible = True
        VediElenco.Visible = False
        AnnStra.Visible = False
        NonSoc.Visible = False
        Button2.Visible = False
        Button1.Visible = False
        Stampa.Visible = False
        Modifica.Visible = False
        SALVACLI.Visible = False
        USCITA.Visible = False
        ComboBox2.Text = ""
        ComboBox2.Visible = True
        TextBox16.Text = ""
        TextBox16.Visible = False
        ComboBox3.Text = ""
        ComboBox3.Visible = False
        TextBox17.Text = ""
        TextBox17.Visible = True
        TextBox25.Text = ""
        ComboBox4.Text = ""
        ComboBox4.Visible = False
        TextBox25.Visible = True
        Button9.Visible = False
        AnnullaEvento.Visible = False
        Label54.Text = ""
        Label54.ForeColor = System.Drawing.Color.Black
        AnnIns.Visible = False
        ModEve.Visible = False
        CmdEsci.Visible = True
        CaricaListaTitoli()

    End Sub
    ''' <summary>
    ''' Searches for the typed non-member. Depending on the result and the user's answer, it either
    ''' stops, loads an existing booking for editing, or prepares a new booking.
    ''' </summary>
    Sub TrovaNomeNonSocio()
        ' Arch is reset first so that a "NO" left after CercaNonSocio means no match was found.
        Arch = "NO"

        CercaNonSocio()

        ' When k exceeds 1 the routine stops here and nothing further is filled in.
        If k > 1 Then

            Exit Sub
        Else
            If Arch = "NO" Then
                risposta = MsgBox(" NESSUN NOMINATIVO DIGITATO E' STATO TROVATO !!" & vbCr & " Si =  Completa o Conferma nome inserito " & vbCr & " No =   SRIVI NUOVO NOME " & vbCr & " Annulla = ABBANDONA ", MsgBoxStyle.YesNoCancel, " CONTROLLO NON SOCI")
                ' Yes keeps the typed name and goes on, No just stops, and Cancel also runs
                ' comandobut1 before stopping.
                If risposta = MsgBoxResult.Yes Then
                    passaggio = passaggio + 1
                Else
                    If risposta = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    If risposta = MsgBoxResult.Cancel Then
                        comandobut1()
                        Exit Sub
                    End If
                End If

            End If
        End If
        ' inser is forced to "NO" so that only ControlloInserimento can mark the name as already
        ' booked.
        inser = "NO"
        ControlloInserimento()

        TextBox31.Visible = True
        Label32.Visible = True
        If inser = "SI" Then
            ' An existing booking is loaded for modification, and blank or "-" name and phone
            ' fields take the stored values.
            If NomeNonSoc = nome Then
                MESSAGGIO = MsgBox("NOMINATIVO GIA' INSERITO ")

                provenienza = "MODIFICA"
                Label17.Text = provenienza

                If TextBox1.Text = "-" Or TextBox1.Text = "" Then
                    TextBox1.Text = NomeNonSoc
                End If

                If TextBox21.Text = "-" Or TextBox21.Text = "" Then
                    TextBox21.Text = TeleNonSoc
                End If

                TextBox19.Text = T
                TextBox8.Text = DatVersEve
                Residenza.Visible = True

                If NumRegPriNot = "NO" Or NumRegPriNot = "-" Then
                    CheckBox7.Checked = False
                End If
                If NumRegPriNot = "SI" Then
                    CheckBox7.Checked = True
                End If
                ' A zero stored amount goes through ControllaAcconto. Otherwise the deposit is
                ' shown both as a number and in words.
                If Val(ImpContEve) = 0 Then
                    ControllaAcconto()
                Else
                    AccVers.Visible = True
                    Label47.Text = ImpContEve
                    TextBox13.Text = ImpContEve
                    Label13.Text = TrasformaNum_LETT.NumeroInLettere(TextBox13.Text)
                End If

                If Trim(MezzTraspEve) = "PULMAN" Then
                    RadioButton1.Checked = True
                End If
                If Trim(MezzTraspEve) = "MACCHINA" Then
                    RadioButton2.Checked = True
                End If
                If Trim(MezzTraspEve) = "" Or Trim(MezzTraspEve) = "-" Then
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                End If
                ' A non-empty state other than "-" means the booking was revoked. In that case it
                ' is shown read-only and saving stays hidden.
                If StatoPrenot = "-" Or StatoPrenot = "" Then
                    TextBox22.Text = StatoPrenot
                    Button3.Visible = True
                Else
                    MsgBox("PRENOTAZIONE REVOCATA")
                    Revoc.Visible = False
                    TextBox22.Text = StatoPrenot
                    Button3.Visible = False
                    CheckBox1.Checked = True
                    SALVACLI.Visible = False
                    Exit Sub
                End If
                CheckBox1.Checked = True
                Stampa.Visible = True

                TextBox19.Text = G 'DATA INSERIMENTO NON SOCIO
                If NumRegPriNot = "NO" Or NumRegPriNot = "-" Then
                    CheckBox7.Checked = False
                End If
                If NumRegPriNot = "SI" Then
                    CheckBox7.Checked = True
                End If
                Modifica.Visible = True
                SALVACLI.Visible = False
                TextBox21.Enabled = False

            End If
        End If
        If inser = "NO" Then
            If PrimSoc = 0 Then
                PrimSoc = PrimSoc + 1
            End If
            ' Label17 holds "STOP PRENOTAZ" only when controlla_incasso found the limit reached. A
            ' new booking is then refused, and the form is reset and recounted.
            If Label17.Text = "STOP PRENOTAZ" Then
                risposta = MsgBox("SUPERATO LIMITE MASSIMO DEI PARTECIPANTI", vbInformation, "LIMITE PARTECIPANTI")
                SALVACLI.Visible = False
                provenienza = "LIMITE MASSIMO"
                comandobut1()
                controlla_incasso()
                Exit Sub
            Else
                TextBox39.Text = PrimSoc
                ' A new booking starts with no deposit before ControllaAcconto runs.
                ImpContEve = "0"
                CheckBox5.Checked = True
                ControllaAcconto()
            End If
        End If ' FINE IF PER VISUALIZZAZIONE " ULTIMO INSERITO inser = "NO"
        ' An empty or zero number here is replaced by the next number after nrec.
        If Val(TextBox31.Text) = 0 Then ' QUESTO IF ATTRIBUISCE UN NUMERO ALLA RECIPROCA QUANDO SI PUO' INSERIRE
            TextBox31.Text = nrec + 1
        End If

        cof = TextBox6.Text
        xcf = ""
        ' The fiscal code check runs only on a full 16-character code.
        If Len(CodfisNCli) = 16 Then
            controllacf()
        End If
        datnasccli = TextBox5.Text

        ' Age is computed from the birth date up to today. A date that Date.Parse cannot read
        ' raises an exception here, while a blank or "-" date only produces a warning.
        If datnasccli <> "" And datnasccli <> "-" Then
            Dim dat As Date = Date.Parse(datnasccli)
            d = Now
            etacli = etaAnni(dat, Date.Parse(d.Date))
            TextBox29.Text = etacli

        Else
            risposta = MsgBox("ATTENZIONE devi inserire i dati anagrafici ", vbInformation, "CONTROLLO NON SOCIO'")
        End If
        ' The save button is shown on every path that reaches this point, including after the
        ' missing-data warning.
        SALVACLI.Visible = True
    End Sub

    Private Sub Contr_Soci_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any error while loading the logos jumps to label 1. The remaining logo steps are
        ' skipped, but the association details and the event list are still loaded.
        On Error GoTo 1
        'GESTIONE DEI LOGHI SOCIETA E EVENTO
        d = Now
        TextBox34.Text = d.Year 'Visualizza l'ANNO nella text anno
        Me.Enabled = True
        Me.Width = 1039
        Me.Height = 692
        ' Dir returns an empty string when the file is missing, so the built-in logo is used
        ' instead. Backslashes are converted to the platform's path separator before loading.
        If Dir(cartel) <> "" Then
            Logo1.Image = Image.FromFile(Replace(cartel, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo1.Image = My.Resources.LogoCentro
        End If
        If Dir(carte1) <> "" Then
            Logo2.Image = Image.FromFile(Replace(carte1, "\", IO.Path.DirectorySeparatorChar))
        Else
            Logo2.Image = My.Resources.LogoCentro
        End If
1:
        'visualizzazione dei dati riguardanti l'associazione  a cui fanno riferimento gli eventi
        Label41.Text = NomeCentro
        Label42.Text = Via_Ce
        Label43.Text = Citta_Ce
        Bianco.Text = TipoAssoc
        EVENTOSCELTO.Image = My.Resources.FotoEve
        Button2.Visible = False
        CambiaEvento()
        CaricaListaTitoli()
    End Sub

    ''' <summary>
    ''' Opens the archive of the chosen event, then replaces the combo with a read-only text showing
    ''' the event name.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, _
    e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        Connessione.Close()
        evento = ""
        Azione = ""
        evento = ComboBox2.SelectedItem 'evento
        ' Slashes cannot appear in a file name, so an event listed as "Gita 1/5" opens the archive
        ' "Gita 1-5.mdb".
        evento = evento.Replace("/", "-")
        Archivio = evento & ".mdb"
        ' Archivio is assigned before apreconnessioneE and ApreEvento run.
        apreconnessioneE()
        ComboBox2.Visible = False
        TextBox16.Text = evento
        TextBox16.Visible = True
        Label28.Text = evento
        ApreEvento()
    End Sub

End Class
