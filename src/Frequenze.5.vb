Partial Public Class Frequenze
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the screen on each opening: current season in TextBox8, member names in ComboBox1,
    ''' empty member and fee fields.
    ''' </summary>
    Public Sub inizia()
        d = Now
        anno = d.Year
        mesex = d.Month
        ' September to December belong to the season that starts in anno, January to August to the
        ' one that ends in it.
        If Val(mesex) > 8 And Val(mesex) <= 12 Then
            TextBox8.Text = anno & "-" & anno + 1
        Else
            TextBox8.Text = anno - 1 & "-" & anno
        End If
        TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = ""
        TextBox5.Text = "" : TextBox6.Text = "" : TextBox7.Text = "" : TextBox12.Text = ""
        TextBox14.Text = ""
        TextBox19.Text = d.Date
        TextBox20.Text = "0"
        PUL_CAMBIO_ANNO()
        pulisci_LabelContr()
        ATTIVIT.Visible = False
        ListBox2.Visible = False
        Stampa.Visible = False
        Modifica.Visible = False
        SalvaCli.Visible = True
        Label31.Visible = False
        Label11.Text = ""
        ComboBox1.Items.Clear()
        ConnessioneS.Close()
        Dim Coms As New OleDb.OleDbCommand("SELECT * From soci")
        ConnessioneS.Open()
        Coms.Connection = ConnessioneS
        rst1 = Coms.ExecuteReader
        While rst1.Read
            StatoAnag = rst1.Item("SituazioneAnag")
            If StatoAnag <> "DECEDUTO" And StatoAnag <> "DECEDUTA" Then ComboBox1.Items.Add(rst1.Item("NomeSocio"))
        End While
        ConnessioneS.Close()
        ComboBox1.Text = ""
        ComboBox1.Visible = True
        TextBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Lists the fees of the season: the member's rows go to ListBox1 as
    ''' "n-card-activity-code-month-amount", TextBox20 gets the number of rows of the season. It also
    ''' reads the member's card activities into Attiviti(1..5) and its affiliation number into TextBox14.
    ''' </summary>
    Sub controlla_freguenz()
        SocioAtt = TextBox7.Text
        ListBox1.Items.Clear()
        nfr = 0
        NFreg = 0
        ConnessioneS.Close()
        Dim Coms As New OleDb.OleDbCommand("SELECT * From FregAttivita Where FregAttivita.AnnoAttivita=?")
        Coms.Parameters.AddWithValue("?", TextBox8.Text)
        ConnessioneS.Open()
        Coms.Connection = ConnessioneS
        rst1 = Coms.ExecuteReader
        While rst1.Read
            NFreg = NFreg + 1
            If Trim(rst1.Item("TesseraSocio")) = Trim(TextBox7.Text) Then
                nfr = nfr + 1
                ListBox1.Items.Add(nfr & "-" & rst1.Item("TesseraSocio") & "-" & Choose(Val(rst1.Item("AttivitaSocio")), "PISCINA", "PALESTRA", "BALLO", "GINNASTICA", "BALLI GRUPPO") & "-" & rst1.Item("AttivitaSocio") & "-" & rst1.Item("MeseAttivita") & "-" & rst1.Item("ImportoCentro"))
            End If
        End While
        ConnessioneS.Close()
        TextBox20.Text = NFreg
        ListBox1.Visible = nfr > 0

        Dim Comt As New OleDb.OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and tessere.AnnoTessera=?")
        Comt.Parameters.AddWithValue("?", Trim(TextBox7.Text))
        Comt.Parameters.AddWithValue("?", Trim(anno))
        ConnessioneS.Open()
        Comt.Connection = ConnessioneS
        rst1 = Comt.ExecuteReader
        Attiviti(1) = "" : Attiviti(2) = "" : Attiviti(3) = "" : Attiviti(4) = "" : Attiviti(5) = "" : TextBox14.Text = ""
        While rst1.Read
            TextBox14.Text = rst1.Item("TesseraAff")
            Attiviti(1) = rst1.Item("AttPiscina")
            Attiviti(2) = rst1.Item("AttPalestra")
            Attiviti(3) = rst1.Item("AttBallo")
            Attiviti(4) = rst1.Item("AttGinnastica")
            Attiviti(5) = rst1.Item("AttBalliGru")
        End While
        ConnessioneS.Close()
    End Sub

    ''' <summary>
    ''' Looks for nome inside the member names. One match (or a name equal to nome) fills the member
    ''' fields as ComboBox1 does; several go to ListBox2, whose choice comes back here.
    ''' </summary>
    Sub trovanomsocio()
        ListBox2.Items.Clear()
        k = 0
        nome = UCase(Trim(nome))
        ConnessioneS.Close()
        Dim Coms As New OleDb.OleDbCommand("SELECT * From soci")
        ConnessioneS.Open()
        Coms.Connection = ConnessioneS
        rst1 = Coms.ExecuteReader
        While rst1.Read
            nomecli = UCase(rst1.Item("NomeSocio"))
            StatoAnag = rst1.Item("SituazioneAnag")
            If InStr(nomecli, nome) > 0 And StatoAnag <> "DECEDUTO" And StatoAnag <> "DECEDUTA" Then
                k = k + 1
                ListBox2.Items.Add(nomecli)
                nomesoc = rst1.Item("NomeSocio") : viacli = rst1.Item("ViaSocio") : capcli = rst1.Item("CapSocio")
                cittacli = rst1.Item("CittaSocio") : telecli = rst1.Item("TelefonoSocio") : CodFisCli = rst1.Item("CodFisSocio")
                numcli = rst1.Item("Codicesocio") : datnasccli = rst1.Item("DataNascita")
                If nomecli = nome Then
                    k = 1
                    Exit While
                End If
            End If
        End While
        ConnessioneS.Close()
        If k = 0 Then
            MsgBox("NOMINATIVO NON TROVATO ", MsgBoxStyle.OkOnly, "CONTROLLO SOCI")
            Exit Sub
        End If
        If k > 1 Then
            ListBox2.Visible = True
            Exit Sub
        End If
        TextBox1.Text = nomesoc
        TextBox2.Text = viacli
        TextBox3.Text = capcli
        TextBox4.Text = cittacli
        TextBox12.Text = telecli
        TextBox6.Text = CodFisCli
        TextBox7.Text = numcli
        TextBox5.Text = datnasccli
        Azione = "NUOVO"
        Label11.Text = Azione
        CheckBox1.Checked = False
        Stampa.Visible = False
        controlla_freguenz()
    End Sub

    ''' <summary>
    ''' Records the month's fee of the member for the activity (FregAttivita: new row for "NUOVO", the
    ''' old key TesSocV.. for "MODIFICA"; a refund stores 0) and its cash-book row, then prints the receipt
    ''' when "Stampa Ricevuta" is ticked. CheckBox1 marks the entry as saved.
    ''' </summary>
    Private Sub SalvaCli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaCli.Click
        If CheckBox1.Checked = True Then Exit Sub
        TesSoc = Trim(TextBox7.Text)
        If Azione = "MODIFICA" Then AttiSoc = AttiSocV Else AttiSoc = Attiv_X
        MeseAtt = ComboBox2.Text
        AnnoAtt = TextBox8.Text
        If CheckBox12.Checked = True Then InpoSoc = "0" Else InpoSoc = TextBox11.Text
        If Azione = "MODIFICA" Then ModificaFreguenze() Else ScriviFreguenze()
        numercli = TesSoc
        provenienza = "ATTIVITA"
        RegistraPrimNota()
        If CheckBox13.Checked = True Then stampa_ricevuta()
        CheckBox1.Checked = True
        Stampa.Visible = True
        controlla_freguenz()
    End Sub

    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click
        provenienza = "ATTIVITA"
        stampa_ricevuta()
    End Sub

    ''' <summary>
    ''' Writes the ticks back to the card of the year: "SI" for an activity, "SI / SI" with its centre
    ''' contribution, "NO" otherwise (the inverse of Button2).
    ''' </summary>
    Private Sub SalvaAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaAtt.Click
        AttivPisc = If(CheckBox5.Checked, "SI / SI", If(CheckBox4.Checked, "SI", "NO"))
        AttivPale = If(CheckBox6.Checked, "SI / SI", If(CheckBox2.Checked, "SI", "NO"))
        AttivBallo = If(CheckBox7.Checked, "SI / SI", If(CheckBox3.Checked, "SI", "NO"))
        AttivGinn = If(CheckBox9.Checked, "SI / SI", If(CheckBox8.Checked, "SI", "NO"))
        AttivBGrup = If(CheckBox11.Checked, "SI / SI", If(CheckBox10.Checked, "SI", "NO"))
        ModificaTessere()
        ATTIVIT.Visible = False
        SalvaCli.Visible = True
        controlla_freguenz()
    End Sub

    ''' <summary>
    ''' Unticking an activity also unticks its contribution box.
    ''' </summary>
    Private Sub CheckBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.Click, CheckBox2.Click, CheckBox3.Click, CheckBox8.Click, CheckBox10.Click
        If CheckBox4.Checked = False Then CheckBox5.Checked = False
        If CheckBox2.Checked = False Then CheckBox6.Checked = False
        If CheckBox3.Checked = False Then CheckBox7.Checked = False
        If CheckBox8.Checked = False Then CheckBox9.Checked = False
        If CheckBox10.Checked = False Then CheckBox11.Checked = False
    End Sub

    ''' <summary>
    ''' Refund of a fee already registered (the row found by the activity check): the entry is opened for
    ''' change with the amount paid, and the save stores it as 0 with the refund receipt.
    ''' </summary>
    Private Sub CheckBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.Click
        If CheckBox12.Checked = False Then Exit Sub
        TesSocV = TesSoc
        AttiSocV = AttiSoc
        MeseAttV = MeseAtt
        AnnoAttV = AnnoAtt
        cifra = InpoSoc
        TextBox11.Text = Format(cifra, "##,##0.00")
        Label17.Text = NumeroInLettere(TextBox11.Text)
        Azione = "MODIFICA"
        Label11.Text = Azione
        CheckBox1.Checked = False
    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        If CheckBox13.Checked = True Then
            CheckBox13.ForeColor = Color.Black
            CheckBox13.Text = "Stampa Ricevuta"
        Else
            CheckBox13.ForeColor = Color.Red
            CheckBox13.Text = "Non Stampa la Ricevuta"
        End If
    End Sub

    ''' <summary>
    ''' A changed monthly cost gives the amount due again: cost less the centre contribution.
    ''' </summary>
    Private Sub TextBox23_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23.Validated
        cifra = CSng(TextBox23.Text) - CSng(TextBox21.Text)
        TextBox11.Text = Format(cifra, "##,##0.00")
        Label17.Text = NumeroInLettere(TextBox11.Text)
    End Sub

    ''' <summary>
    ''' Started once the list is shown: takes away the "ATTENDI" notice.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Label31.Visible = False
    End Sub

    ''' <summary>
    ''' "Cambia": back to the list of members to choose another one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ComboBox1.Text = ""
        ComboBox1.Visible = True
        TextBox1.Visible = False
        ListBox2.Visible = False
    End Sub

    ''' <summary>
    ''' A name typed in TextBox1 is looked up among the members (trovanomsocio).
    ''' </summary>
    Private Sub TextBox1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Validated
        If TextBox1.Modified = False Or TextBox1.Text = "" Then Exit Sub
        TextBox1.Modified = False
        nome = TextBox1.Text
        trovanomsocio()
    End Sub

End Class
