Imports System.Data.OleDb

Partial Public Class Contr_Soci
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the booking entry (name, registry, earlier payment) for the next person. The date of
    ''' entry goes back to today; the amount (TextBox13) is left to the callers.
    ''' </summary>
    Sub pulisci_text()
        provenienza = "PulisciText"
        TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = ""
        TextBox5.Text = "" : TextBox6.Text = "" : TextBox7.Text = "" : TextBox21.Text = ""
        TextBox29.Text = "" : TextBox31.Text = "" : TextBox35.Text = ""
        TextBox8.Text = Now.Date
        TextBox15.Text = "" : TextBox18.Text = "" : TextBox19.Text = "" : TextBox22.Text = ""
        Label36.Text = "" : Label37.Text = "" : Label44.Text = "" : Label45.Text = "" : Label47.Text = ""
        AccVers.Visible = False
        Revoc.Visible = False
        Compagno.Visible = False
        Residenza.Visible = False
        CheckBox1.Checked = False
    End Sub

    ''' <summary>
    ''' Looks for nome inside the non-members' names. NREC counts the non-members and soc1 keeps the
    ''' highest number; k counts the matches. Several go to ListBox2, one (or a name equal to nome)
    ''' fills the form through TrovaNonSocio.
    ''' </summary>
    Sub CercaNonSocio()
        Dim trovato As String = ""
        Dim esatto As String = ""
        ListBox2.Items.Clear()
        k = 0
        NREC = 0
        soc1 = 0
        ConnessioneS.Close()
        Dim cmd As New OleDbCommand("SELECT * From NonSoci")
        ConnessioneS.Open()
        cmd.Connection = ConnessioneS
        rst1 = cmd.ExecuteReader
        Do While rst1.Read
            NREC = NREC + 1
            If Val(rst1("NumeroNSocio")) > Val(soc1) Then soc1 = Val(rst1("NumeroNSocio"))
            nomecli = UCase(rst1("NomeNSocio"))
            If InStr(nomecli, UCase(Trim(nome))) > 0 Then
                k = k + 1
                ListBox2.Items.Add(nomecli)
                trovato = rst1("NomeNSocio")
                If nomecli = UCase(Trim(nome)) Then esatto = trovato
            End If
        Loop
        ConnessioneS.Close()
        If esatto <> "" Then
            k = 1
            trovato = esatto
        End If
        If k > 1 Then ListBox2.Visible = True
        If k = 1 Then
            nome = trovato
            TrovaNonSocio()
        End If
    End Sub

    ''' <summary>
    ''' Fills the "Evento" chooser with the events of the year in TextBox34.
    ''' </summary>
    Sub CaricaListaTitoli()
        ComboBox2.Items.Clear()
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From titoli Where titoli.AnnoEserc=?")
        cmd.Parameters.AddWithValue("?", Trim(TextBox34.Text))
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        Do While rst.Read
            ComboBox2.Items.Add(rst("CodiceMov"))
        Loop
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Fills "Nota di accredito" with "CodicePrest - Notaprest"; ConfermaAzione takes the first four
    ''' characters as the code.
    ''' </summary>
    Sub CaricaListaNote()
        ComboBox3.Items.Clear()
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From noteprest")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        Do While rst.Read
            ComboBox3.Items.Add(rst("CodicePrest") & " - " & rst("Notaprest"))
        Loop
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Fills "Gruppo Addebito" with "CodiceGruppo - DescrizioneGruppo".
    ''' </summary>
    Sub carica_comboevento()
        ComboBox4.Items.Clear()
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From GruppoMov")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        Do While rst.Read
            ComboBox4.Items.Add(rst("CodiceGruppo") & " - " & rst("DescrizioneGruppo"))
        Loop
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Shows in TextBox10 the description of the movement code in TextBox9 (RP01/RP02 after a
    ''' revoke). NumePre/NotaPre keep the event's own code, which "Nuovo Soc" puts back.
    ''' </summary>
    Sub CercaNota()
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        cmd.Parameters.AddWithValue("?", TextBox9.Text)
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        Do While rst.Read
            TextBox10.Text = rst("Notaprest")
        Loop
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Writes the cash-book row of the booking for the amount tx13dif set by the caller.
    ''' </summary>
    Sub trascrivi_primanota()
        Dim ImMovPrec As Object = ImMov
        ImMov = tx13dif
        ScriviPrimaNota()
        ImMov = ImMovPrec
    End Sub

    ''' <summary>
    ''' Updates the cash-book row of the booking, found by the old movement and date MovimR/DaMovR.
    ''' </summary>
    Sub Modifica_PrimaNota()
        ModificaPrimaNota()
    End Sub

    ''' <summary>
    ''' "Salva Eve": writes the event (titoli) from the panel, new after "Nuovo Eve", changed after
    ''' "Modifica" (found by its old name in Label28); the panel then offers "Conferma".
    ''' </summary>
    Private Sub Salvaeve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salvaeve.Click
        Titolo = Trim(TextBox16.Text)
        DescrTitol = Mid(TextBox17.Text, 1, 4)
        QuotaTitol = TextBox20.Text
        codGruppoMov = TextBox24.Text
        If CheckBox2.Checked = True Then MezTrasp = "SI" Else MezTrasp = "NO"
        OblMezzo = TextBox40.Text
        ScontSocio = TextBox26.Text
        ExtEta = TextBox27.Text
        ExtImporto = TextBox28.Text
        AnnoEsercizio = TextBox34.Text
        QuoAccEve = TextBox37.Text
        MaggiorCam = TextBox38.Text
        If Azione = "Modifica" Then ModificaTitoli() Else ScriviTitoli()
        evento = Titolo
        Label28.Text = Titolo
        TextBox16.Enabled = False
        ComboBox3.Visible = False
        TextBox17.Visible = True
        ComboBox4.Visible = False
        TextBox25.Visible = True
        Salvaeve.Visible = False
        ModEve.Visible = True
        CONFERMA.Visible = True
        CaricaListaTitoli()
    End Sub

    ''' <summary>
    ''' "Ristam Ric": lists the receipts of the person shown for this event's group
    ''' ("date*reason*member*receipt", for non-members "date*reason*receipt"); a pick reprints it
    ''' (ListBox3_Click).
    ''' </summary>
    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click
        CSocio = TextBox7.Text
        ListBox3.Items.Clear()
        Connessione.Close()
        Dim cmd As New OleDbCommand("SELECT * From PrimaNota Where PrimaNota.CodiceSocioMov=? and PrimaNota.CodiceGruppo=?")
        cmd.Parameters.AddWithValue("?", CStr(CSocio))
        cmd.Parameters.AddWithValue("?", TextBox24.Text)
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader
        Do While rst.Read
            If CSocio = "NONS" Then
                ListBox3.Items.Add(rst("DataMov") & "*" & rst("MotivoMov") & "*" & rst("RicevutaStra"))
            Else
                ListBox3.Items.Add(rst("DataMov") & "*" & rst("MotivoMov") & "*" & rst("CodiceSocioMov") & "*" & rst("RicevutaStra"))
            End If
        Loop
        Connessione.Close()
        ListBox3.Visible = True
    End Sub

    Private Sub VediElenco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VediElenco.Click
        ListaIscrStra.inizia()
        ListaIscrStra.Show()
        Me.Hide()
    End Sub

    Private Sub USCITA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCITA.Click
        Paginiz.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' A typed name is looked up among the members, or among the non-members after "No Soci".
    ''' </summary>
    Private Sub TextBox1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Validated
        If TextBox1.Modified = False Or TextBox1.Text = "" Then Exit Sub
        TextBox1.Modified = False
        If evento = "" Then
            MESSAGGIO = MsgBox("ATTENZIONE !!!  Devi prima creare o selezionare un evento")
            Exit Sub
        End If
        nome = UCase(Trim(TextBox1.Text))
        If TextBox7.Text = "NONS" Then TrovaNomeNonSocio() Else trovanomesocio()
        ' As a pick from the list does (outside an event's cancellation): a payment by bank also
        ' writes the ContoCorrente row.
        If TextBox7.Text <> "" And Azione <> "ANNULLA" Then Azione = "CONTRIBUTI"
    End Sub

    ''' <summary>
    ''' "DOPPIO CLIK SULL'IMPORTO PER IL SALDO": the amount becomes the balance due.
    ''' </summary>
    Private Sub TextBox13_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.DoubleClick
        ControllaTex13()
    End Sub

End Class
