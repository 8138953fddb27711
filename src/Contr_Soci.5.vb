' Drives a member and booking screen for events. RiempiTxAnag reads one member row from the soci
' table by name into shared fields and text boxes, and derives the member's age. comandobut1
' clears the form for a new booking. CambiaEvento resets it to pick or insert an event. RevocaPren
' and revoca prepare the cancellation of a booking. Shared fields carry state between calls: the
' "ANNULLA" value that Button9 puts in Azione makes RevocaPren skip the Penale form, and the
' "EVENTI" value that Button6 puts in provenienza is read by CambiaEvento.
Imports System.Data.OleDb
Partial Public Class Contr_Soci
    Inherits Form

   ''' <summary>
   ''' Fills the member fields from soci, where NomeSocio equals nomesoc. If several rows match, the
   ''' last row read wins. If no row matches, the shared fields keep their earlier values.
   ''' </summary>
   Sub RiempiTxAnag()
        ' Closes first so that Open does not throw when an earlier call left the shared connection
        ' open.
        ConnessioneS.Close()
        Dim mycommand = New OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
        ' Appending "" turns a Nothing name into an empty string. OleDb binds "?" by position, so
        ' the parameter name is not used.
        mycommand.Parameters.AddWithValue("?", CStr(nomesoc & ""))
        ConnessioneS.Open()
        mycommand.Connection = ConnessioneS
        rst = mycommand.ExecuteReader()
        Do While rst.Read
            numcli = rst("Codicesocio")
            nomecli = rst("NomeSocio")
            viacli = rst("ViaSocio")
            capcli = rst("CapSocio")
            cittacli = rst("CittaSocio")
            datnasccli = rst("DataNascita")
            CodFisCli = rst("CodFisSocio")
            telecli = rst("TelefonoSocio")
            CompagnoSoc = rst("NomeCompagno")
            provenienza = "RiempiText"
        Loop
        ConnessioneS.Close()
        ' CheckBox7 ends up checked only when the member's postal code equals cap_Ce. RevocaPren
        ' later reads it to decide on the discount.
        If cap_Ce <> capcli Then
            Residenza.Visible = True
            CheckBox7.Checked = False
        Else
            CheckBox7.Checked = True
        End If

        TextBox1.Text = nomecli
        TextBox2.Text = viacli
        TextBox3.Text = capcli
        TextBox4.Text = cittacli
        TextBox5.Text = datnasccli
        TextBox6.Text = CodFisCli
        TextBox7.Text = numcli
        TextBox21.Text = telecli
        ' When the birth date is missing or "-", the method stops here, so TextBox29 is not
        ' updated and TrovaCompagno is not called.
        If datnasccli = "" Or datnasccli = "-" Then
            risposta = MsgBox("Il codice fiscane non inserito ", , "CONTROLLO C.F.")
            Exit Sub
        End If
        ' Parses with the current culture, so a text like "15/03/1950" is read day-first under
        ' Italian settings. A non-date value throws FormatException.
        Dim time1 As DateTime = DateTime.Parse(datnasccli)
        ' Now.Date is converted to text and parsed back, which gives today at midnight.
        Dim time2 As DateTime = DateTime.Parse(Now.Date)
        etacli = etaAnni(time1, time2)
        TextBox29.Text = etacli
        ' TrovaCompagno runs only when PrimSoc is 0 and a partner name is recorded. comandobut1
        ' sets PrimSoc to 0.
        If PrimSoc = 0 And CompagnoSoc <> "-" Then
            TrovaCompagno()
        End If

    End Sub

    ''' <summary>
    ''' Any change of CheckBox3, checked or unchecked, shows Button6.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox3.CheckedChanged
        Button6.Visible = True
    End Sub

    ''' <summary>
    ''' Swaps the combo for TextBox17 once a value is picked, keeping the chosen text.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        TextBox17.Text = ComboBox3.Text
        ComboBox3.Visible = False
        TextBox17.Visible = True
        Button6.Visible = True
    End Sub

    ''' <summary>
    ''' For an item such as "A12 - Cena", TextBox25 gets the whole trimmed item and TextBox24 gets
    ''' "A12". An item without "-" puts the whole text in both.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        MioDato = ComboBox4.SelectedItem

        elem = Split(MioDato, "-")
        NumElem = UBound(elem)

        TextBox25.Text = Trim(MioDato)
        TextBox24.Text = Trim(elem(0))

    End Sub


    ''' <summary>
    ''' Sets Azione before TrovaNonSocio runs. Arch afterwards chooses between the booking check for
    ''' codcl "NONS" and filling in the age locally.
    ''' </summary>
    Private Sub ComboBox5_Click(sender As Object, e As EventArgs) Handles ComboBox5.Click
        nome = ComboBox5.SelectedItem
        Azione = "CONTRIBUTI"
        Call TrovaNonSocio()
        If Arch = "SI" Then
            codcl = "NONS"
            Call ControlloPrenotazione()
        Else
            DataNascita = TextBox5.Text
            If DataNascita <> "" Then
                Dim time1 As DateTime = DateTime.Parse(DataNascita)
                Dim time2 As DateTime = DateTime.Parse(Now.Date)
                TextBox29.Text = etaAnni(time1, time2)
            End If
            ComboBox5.Visible = False
            Label31.Visible = False

            ' When the fiscal code is missing, the method returns before SALVACLI is shown.
            If TextBox6.Text = "" Or TextBox6.Text = "-" Then
                risposta = MsgBox("ATTENZIONE devi inserire il codice fiscale", , "CONTROLLO ETA'")
                Exit Sub
            End If
        End If
        SALVACLI.Visible = True
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        comandobut1()
    End Sub
    ''' <summary>
    ''' A stored risposta of 2 or provenienza "LIMITE MASSIMO" skips the unsaved-booking prompt and
    ''' goes straight to the reset.
    ''' </summary>
    Sub comandobut1()
        If Val(risposta) = 2 Then GoTo XXX
        If provenienza = "LIMITE MASSIMO" Then GoTo XXX
        ' The prompt appears only when CheckBox1 is unchecked and a name is present. Answering No
        ' leaves the form as it is.
        If CheckBox1.Checked = False And TextBox1.Text <> "" Then

            risposta = MsgBox("ATTENZIONE !!!  La Prenotazione " & vbCr & " non è stata salvata, CAMBIA Comunque ?", vbYesNo)
            If risposta = vbNo Then
                Exit Sub
            End If
        End If
XXX:
        SALVACLI.Visible = False
        CheckBox4.Checked = False
        CheckBox8.Checked = True
        CheckBox9.Checked = False
        CheckBox9.Visible = False
        RadioButton3.Checked = True
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        ' pulisci_text runs first, so the values written afterwards are what the form shows.
        Call pulisci_text()

        TextBox9.Text = NumePre
        TextBox10.Text = NotaPre
        Stampa.Visible = False
        TextBox22.Text = ""
        Revoc.Visible = False
        SALVACLI.Visible = True

        Stampa.Visible = False
        cifra = 0
        ' An empty TextBox20 keeps the amount at 0. Non-numeric text fails the implicit
        ' conversion.
        If TextBox20.Text <> "" Then
            cifra = TextBox20.Text
        End If
        ' The output depends on culture: 1234.5 becomes "1.234,50" under Italian settings.
        TextBox13.Text = Format(cifra, "##,##0.00")
        Label13.Text = NumeroInLettere(TextBox13.Text)
        Button3.Visible = False
        Call controlla_incasso()
        ' Runs after controlla_incasso. The next number is left-padded to four digits, so
        ' numprenot 41 gives "0042". Values of five or more digits are left unpadded.
        TextBox30.Text = numprenot + 1
        While Len(TextBox30.Text) < 4
            TextBox30.Text = "0" & TextBox30.Text
        End While
        Label32.Visible = False
        TextBox31.Visible = False
        TextBox42.Text = ""
        Label51.Visible = False
        TextBox42.Visible = False
        PrimSoc = 0
        TextBox39.Text = PrimSoc
        If PrimSoc = 1 And CheckBox6.Checked = True Then
            TextBox1.Text = CompagnoSoc
        End If
        If CheckBox9.Checked = True Then CheckBox9.Checked = False
        Label54.Text = ""
        Label54.ForeColor = Color.Black
        AnnullaEvento.Visible = False
        ListBox4.Items.Clear()
        ListBox4.Visible = False
    End Sub


    ''' <summary>
    ''' Clearing evento makes Button9 refuse a cancellation until an event is chosen again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click, AnnIns.Click
        evento = ""
        Call CambiaEvento()
    End Sub

    ''' <summary>
    ''' Zeroes every amount box and hides navigation. TextBox14 then selects between two modes. With
    ''' "0" it uses insert mode: the event combo is loaded, Salvaeve is shown and Azione ends as
    ''' "Nuovo". With any other value it uses choose mode and Azione ends as "CONTRIBUTI".
    ''' </summary>
    Sub CambiaEvento()
        cifra = "0"
        ComboBox2.Text = ""
        ComboBox2.Visible = True
        TextBox16.Visible = False
        EventoStra = "SI"
        TitoloEvent.Visible = True
        VediElenco.Visible = False
        Azione = "EVENTO"
        ComboBox4.Visible = False
        TextBox25.Visible = True
        ComboBox4.Items.Clear()
        Label20.Text = ""
        TextBox24.Text = ""
        TextBox13.Text = Format(cifra, "##,##0.00")
        TextBox9.Text = ""
        TextBox10.Text = ""
        TextBox20.Text = Format(cifra, "##,##0.00")
        TextBox37.Text = Format(cifra, "##,##0.00")
        TextBox38.Text = Format(cifra, "##,##0.00")
        TextBox26.Text = Format(cifra, "##,##0.00")
        TextBox28.Text = Format(cifra, "##,##0.00")
        TextBox27.Text = ""
        TextBox25.Text = ""
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        Label32.Visible = False
        TextBox31.Visible = False
        Button1.Visible = False
        Button2.Visible = False
        USCITA.Visible = False
        ListBox4.Items.Clear()
        ListBox4.Visible = False
        Label54.Text = ""
        Label54.ForeColor = Color.Black
        AnnullaEvento.Visible = False
        Label1.Text = "SCEGLI L'EVENTO"
        If TextBox14.Text = "0" Then
            ComboBox2.Visible = True
            TextBox16.Visible = False
            ComboBox3.Visible = False
            TextBox17.Visible = True
            Call carica_comboevento()
            ComboBox4.Visible = False
            TextBox25.Visible = True
            Salvaeve.Visible = True
            CONFERMA.Visible = False
            Azione = "Nuovo"
            Label1.Text = "INSERISCI UN NUOVO EVENTO"
        End If
        If TextBox14.Text <> "0" Then
            ComboBox2.Visible = True
            TextBox16.Text = ""
            TextBox16.Visible = False
            ComboBox3.Visible = False
            TextBox17.Text = ""
            TextBox17.Visible = True
            TextBox20.Text = Format(cifra, "##,##0.00")
            TextBox37.Text = Format(cifra, "##,##0.00")
            TextBox38.Text = Format(cifra, "##,##0.00")
            TextBox26.Text = Format(cifra, "##,##0.00")
            TextBox28.Text = Format(cifra, "##,##0.00")
            Salvaeve.Visible = False
            CONFERMA.Visible = False
            CmdEsci.Visible = True
            ModEve.Visible = False
            AnnIns.Visible = False
            AnnStra.Visible = False
            NonSoc.Visible = False
            Label1.Text = "SCEGLI L'EVENTO"
        End If
        ' Reads provenienza before it is cleared on the next line. Button6 sets "EVENTI" when it
        ' leaves for InsGruppiSpesa.
        If provenienza = "EVENTI" Then ComboBox4.Visible = False
        provenienza = ""
        Label17.Text = provenienza
        ' Replaces the "EVENTO" set above. When TextBox14 is "0", "Nuovo" is kept.
        If TextBox14.Text <> "0" Then Azione = "CONTRIBUTI"
        anno = d.Year
        TextBox36.Text = d.Date
        Label37.Visible = False
        ' Only disables Stampa. An active state does not re-enable it here.
        If StatoLice = "NOATTIVA" Then Stampa.Enabled = False
        EVENTOSCELTO.Image = My.Resources.FotoEve
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Call RevocaPren()
    End Sub
    ''' <summary>
    ''' Prepares a cancellation. The paid sum is ImpContEve, or Label47 when that is zero. The total
    ''' is spesatot, minus ScontSocio in the discount case.
    ''' </summary>
    Sub RevocaPren()
        Revoc.Visible = True
        TipoMov.Visible = False
        CamSing.Visible = False
        Stampa.Visible = False
        TextBox15.Text = TextBox13.Text
        SALVACLI.Enabled = True
        TextBox22.Text = Now.Date
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = True
        TipoMov.Visible = False
        Revoc.Visible = True
        TextBox43.Text = ""
        TextBox44.Text = ""
        Penale.Button1.Visible = False
        SommPagata = ImpContEve
        If Val(SommPagata) = 0 Then SommPagata = Label47.Text
        TextBox15.Text = SommPagata

        ' The discount decision works as follows. With CheckBox7 unchecked, the full amount is
        ' used. With it checked and Tesseram "OK", the discount always applies. With Tesseram
        ' "KO", the user is asked. With any other Tesseram value, SommTotale keeps its earlier
        ' value. Example: spesatot 100 and ScontSocio "15" give 85.
        If CheckBox7.Checked = True And Tesseram = "KO" Then
            If capcli <> cap_Ce Then SommTotale = spesatot
            If capcli = cap_Ce Then
                risposta = MsgBox("Nominativo non tesserato; Ha diritto allo sconto? SI/NO", MsgBoxStyle.YesNo)
                If risposta = vbYes Then
                    SommTotale = spesatot - Val(ScontSocio)
                Else
                    SommTotale = spesatot
                End If

            End If
        End If
        If CheckBox7.Checked = False Then SommTotale = spesatot
        If CheckBox7.Checked = True And Tesseram = "OK" Then SommTotale = spesatot - Val(ScontSocio)
        cifra = SommTotale
        Penale.TextBox1.Text = Format(cifra, "##,##0.00")
        ' An empty paid sum becomes "0" so the formatting below receives a number.
        If SommPagata = "" Then SommPagata = "0"
        cifra = SommPagata
        Penale.TextBox5.Text = Format(cifra, "##,##0.00")


        ' When Button9 has set Azione to "ANNULLA", there is no penalty and the whole paid sum is
        ' refunded, and revoca runs at once. Otherwise the Penale form is shown with the total and
        ' paid amounts prefilled.
        If Azione = "ANNULLA" Then

            TextBox43.Text = "0,00"
            PenaleAddebito = 0
            TextBox44.Text = SommPagata
            SommRestituita = SommPagata
            AddPen = "NO"
            Call revoca()
        Else
            Penale.Show()
        End If
    End Sub

    ''' <summary>
    ''' Uses the current TextBox9 code to look up noteprest. It then replaces the code with "RP02"
    ''' for the "Viaggi e soggiorni" cost entry or "RP01" for anything else, before calling
    ''' CercaNota.
    ''' </summary>
    Sub revoca()
        cifra = TextBox13.Text
        TextBox13.Text = Format(cifra, "##,##0.00")
        Label13.Text = NumeroInLettere(TextBox13.Text)
        provenienza = "REVOCA"
        Label17.Text = provenienza
        Modifica.Visible = False
        SALVACLI.Visible = True
        Label37.Text = ""
        Label36.Text = "REVOCA"
        CheckBox1.Checked = False

        ' Saves the original code before TextBox9 is overwritten below.
        CODICE = TextBox9.Text
        Connessione.Close()
        Dim mycommand = New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        mycommand.Parameters.AddWithValue("?", TextBox9.Text)

        Connessione.Open()
        mycommand.Connection = Connessione
        rst = mycommand.ExecuteReader()
        ' With no matching row, VoceCosti keeps its previous value and drives the code choice
        ' below.
        Do While rst.Read
            NumePre = rst("CodicePrest")
            NotaPre = rst("Notaprest")
            VoceCosti = rst("VoceCostoPrest")
            TipoPre = rst("Movimento")
        Loop
        Connessione.Close()
        If VoceCosti <> "Viaggi e soggiorni" Then
            TextBox9.Text = "RP01"
        Else
            TextBox9.Text = "RP02"
        End If
        Call CercaNota()
    End Sub
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        ' The text is converted to a number and incremented, so "3" becomes 4. Non-numeric text
        ' throws.
        TextBox23.Text = TextBox23.Text + 1
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        ' No lower bound applies, so repeated clicks can go below zero.
        TextBox23.Text = TextBox23.Text - 1
    End Sub

    ''' <summary>
    ''' Hides rather than closes, so this form keeps its state. provenienza tells CambiaEvento where
    ''' control came from.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        provenienza = "EVENTI"
        InsGruppiSpesa.inizia()
        InsGruppiSpesa.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Steps the year back, resets the event fields, and only then sets AnnoR and reloads the
    ''' titles.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        TextBox34.Text = TextBox34.Text - 1
        Call CambiaEvento()
        AnnoR = TextBox34.Text
        CaricaListaTitoli()
    End Sub

    ''' <summary>
    ''' Same sequence as Button7, one year forward.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        TextBox34.Text = TextBox34.Text + 1
        Call CambiaEvento()
        AnnoR = TextBox34.Text
        CaricaListaTitoli()
    End Sub

    ''' <summary>
    ''' Asks for confirmation twice. A No at the first prompt restores Button9. A No at the second
    ''' prompt leaves the panel visible with AnnIns and CONFERMA disabled. A Yes sets Azione to
    ''' "ANNULLA", which RevocaPren later reads, and enables CONFERMA.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click, AnnStra.Click
        If evento = "" Then
            MsgBox("Non è stato selezionato nessun evento da annullere")
            Exit Sub
        End If
        NUOVOEVE.Visible = False
        ModEve.Visible = False
        AnnIns.Enabled = False
        CONFERMA.Enabled = False
        Button9.Visible = False
        risposta = MsgBox("Si Vuole annullare L'attivià " & vbCr & evento, MsgBoxStyle.YesNo, " ANNULLAMENTO EVENTO")
        If risposta = vbNo Then
            Button9.Visible = True
            Exit Sub
        End If
        If risposta = vbYes Then
            AnnullaEvento.Visible = True
            ' From the bookings (Annulla Ev) the event panel with the message and the confirm is hidden.
            TitoloEvent.Visible = True
            Label54.Text = "Si è scelto di annullare l'attività " & evento & " è in corso il controllo delle eventuali prenotazioni ....  "
            ' Clears risposta so the second answer is not confused with the first.
            risposta = ""
            risposta = MsgBox(" -SI- per la Cancellazione " & vbCr & "  -NO- per annullare", MsgBoxStyle.YesNo, " ANNULLAMENTO EVENTO")
            If risposta = vbNo Then Exit Sub
            If risposta = vbYes Then
                Azione = "ANNULLA"
                ' trovapaganti zeroes PrenotPag, so the count shown covers only this event.
                Call trovapaganti()
                Label54.ForeColor = Color.Red
                Label54.Text = "Per questa attivita ci sono n° " & PrenotPag & " prenotazioni per un importo di € " & Format(TotaIncas, "##,##0.00") & "   Clicca sulla SPUNTA per Confermare " & vbCr & vbCr & " Oppure su STOP per annullare "
                AnnIns.Enabled = True
                CONFERMA.Enabled = True
                CONFERMA.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' CONFERMA becomes usable only at the end of Button9's confirmed path. CambiaEvento hides it
    ''' again.
    ''' </summary>
    Private Sub CONFERMA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CONFERMA.Click

        Call ConfermaAzione()
    End Sub


End Class
