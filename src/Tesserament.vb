' Keeps one soci entry's yearly tessere record on a form. Picking a name in ListBox1 runs
' ControllaSocio. It loads the soci row through ConnessioneS, then looks up the tessere row for
' the code in TextBox7 and the year in TextBox9. The shared Tesseram flag, OK or KO, decides
' between two states: the form shows the existing record locked with its activities ticked, or it
' offers RegTess to start one. Activities travel as the text codes NO, SI and SI / SI, which are
' decoded into paired check boxes on load and encoded back in SALVACLI_Click. Saving a new record
' also posts the amounts through ScriviPrimaNota using shared movement variables, and prints when
' the total in TextBox11 is above zero.
Partial Public Class Tesserament
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the soci row for nome and its tessere row for the year in TextBox9, then sets the form
    ''' up for viewing or for a new record. An empty nome returns before any query.
    ''' </summary>
    Sub ControllaSocio()

        Label1.ForeColor = Color.Blue
        Timer1.Stop()

        dataoggi = dd
        ' Qui ancora verifica tessera


        If nome = "" Then Exit Sub

        ListBox1.Visible = False

        ' Some exits further down return with the connection still open, and OleDbConnection.Open
        ' throws on an open connection, so it is closed first.
        ConnessioneS.Close()
        Dim cmd3 As New System.Data.OleDb.OleDbCommand("SELECT * From soci Where soci.NomeSocio=?")
        cmd3.Parameters.AddWithValue("?", nome)
        ConnessioneS.Open()
        cmd3.Connection = ConnessioneS

        rst = cmd3.ExecuteReader

        ' If several soci rows share the name, each one overwrites the boxes and the last row read
        ' wins. With no row, the boxes keep their previous contents, including the code in
        ' TextBox7 used by the next query.
        Do While rst.Read


            ' Concatenating with an empty string turns a DBNull column into empty text instead of
            ' an exception.
            TextBox1.Text = rst("NomeSocio") & ""
            TextBox2.Text = rst("ViaSocio") & ""
            TextBox3.Text = rst("CapSocio") & ""
            TextBox4.Text = rst("CittaSocio") & ""
            TextBox6.Text = rst("CodFisSocio") & ""
            datnasccli = rst("DataNascita") & ""
            TextBox5.Text = datnasccli
            TextBox7.Text = rst("Codicesocio") & ""
            TextBox10.Text = rst("TelefonoSocio") & ""

            Label26.Text = rst("DataRinnovo") & ""

        Loop
        rst.Close()

        Azione = "TESSERAM"
        cof = TextBox6.Text : xcf = "" : controllacf()
        ' A birth date of "-" stops here: the user is asked for the codice fiscale and the form is
        ' reset to a new entry, so the tessere lookup never runs.
        If datnasccli = "-" Then
            risposta = MsgBox("   Non è stata rilevata la data di nascita" & vbCr & " INSERIRE IL CODICE FISCALE DEL SOCIO", MsgBoxStyle.OkOnly, "CONTROLLO SOCIO")

            Azione = "NUOVO"
            Modifica.Visible = False

            pulisci_text()
            Label1.ForeColor = Color.Blue
            Label1.Text = "Rinnovo  tesseramento"
            Label10.Text = Azione
            Exit Sub

        End If


        ' With an empty birth date TextBox13 shows no age.
        etacli = ""
        If datnasccli <> "" Then

            ' DateTime.Parse uses the current culture and throws on text it cannot read, so
            ' DataNascita must hold a readable date whenever it is not empty.
            Dim x As Date = DateTime.Parse(datnasccli)
            Dim y As Date
            y = Now
            etacli = etaAnni(x, y.Date)


        End If

        TextBox13.Text = etacli

        ' provenienza keeps ATTIVITA when it is already set to that; any other value becomes
        ' TESSERA.
        If provenienza = "ATTIVITA" Then
        Else
            provenienza = "TESSERA"
        End If

        Tesseram = "KO"
        AnnoR = TextBox9.Text
        ' Cleared so that a value left over from a previous lookup does not survive when no
        ' tessere row is found.
        NumTessAff = ""
        ' OleDb parameters are positional ? markers, so they must be added in the order they
        ' appear: code first, then year as text.
        Dim CMD As New System.Data.OleDb.OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and  tessere.AnnoTessera=?")
        CMD.Parameters.AddWithValue("?", TextBox7.Text)
        CMD.Parameters.AddWithValue("?", AnnoR.ToString)
        CMD.Connection = ConnessioneS

        rst2 = CMD.ExecuteReader

        Do While rst2.Read


            CodSoc = rst2("CodiceTesSocio")
            annotessera = rst2("AnnoTessera")
            DataRinn = rst2("DataRinnovoTes")
            NumTessAff = rst2("TesseraAff")
            AttivPisc = rst2("AttPiscina")
            AttivPale = rst2("AttPalestra")
            AttivBallo = rst2("AttBallo")
            AttivGinn = rst2("AttGinnastica")
            AttivBGrup = rst2("AttBalliGru")
            ComunDive = rst2("ComuneDive")
            NAffDive = rst2("NumAffDive")
            If NumTessAff = "NO" Then AffDive.Visible = True

            ' A PROPOSTA row leaves the form editable with CheckBox13 ticked. That later makes
            ' SALVACLI_Click skip its field checks and makes registraTessAFF book TP01. Tesseram
            ' stays KO and the rest of the method, including closing the connection, is skipped.
            If NumTessAff = "PROPOSTA" Then
                RegTess.Visible = False
                Modifica.Visible = True
                CheckBox13.Checked = True
                STASCHE.Visible = True
                rst2.Close()
                Exit Sub
            End If
            Tesseram = "OK"

            ' An empty or "-" affiliation number is normalised to empty text, and Button5 is
            ' enabled.
            If NumTessAff = "" Or NumTessAff = "-" Then
                Button5.Enabled = True : NumTessAff = ""
            End If
            Modifica.Visible = True

        Loop
        rst2.Close()
        ConnessioneS.Close()

        ' For an existing record, every activity box is cleared, then each stored code is decoded.
        ' SI ticks the main box, and SI / SI ticks the main box and its pair (1 with 5, 2 with 6,
        ' 3 with 7, 8 with 9, 12 with 11). NO or any other text leaves both boxes clear.
        If Tesseram = "OK" Then
            Timer1.Start()
            LBA = 1
            RegTess.Visible = False
            Modifica.Visible = True

            Label1.Text = "Socio già tesserato per l'anno " & AnnoR


            ' While CheckBox4 is ticked, SALVACLI_Click writes nothing, so a loaded record stays
            ' unsaved until RegTess_Click or Button1_Click clears it.
            CheckBox4.Checked = True
            Modifica.Visible = True

            CheckBox1.Checked = False : CheckBox5.Checked = False
            CheckBox2.Checked = False : CheckBox6.Checked = False
            CheckBox3.Checked = False : CheckBox7.Checked = False
            CheckBox8.Checked = False : CheckBox9.Checked = False
            CheckBox12.Checked = False : CheckBox11.Checked = False
            If AttivPisc = "SI" Then CheckBox1.Checked = True
            If AttivPisc = "SI / SI" Then CheckBox1.Checked = True : CheckBox5.Checked = True

            If AttivPale = "SI" Then CheckBox2.Checked = True
            If AttivPale = "SI / SI" Then CheckBox2.Checked = True : CheckBox6.Checked = True

            If AttivBallo = "SI" Then CheckBox3.Checked = True
            If AttivBallo = "SI / SI" Then CheckBox3.Checked = True : CheckBox7.Checked = True

            If AttivGinn = "SI" Then CheckBox8.Checked = True
            If AttivGinn = "SI / SI" Then CheckBox8.Checked = True : CheckBox9.Checked = True


            If AttivBGrup = "SI" Then CheckBox12.Checked = True
            If AttivBGrup = "SI / SI" Then CheckBox12.Checked = True : CheckBox11.Checked = True

            CheckBox1.Enabled = True : CheckBox2.Enabled = True
            CheckBox3.Enabled = True : CheckBox8.Enabled = True
            CheckBox12.Enabled = True


            TextBox8.Text = DataRinn

            TextBox15.Text = NumTessAff
            TextBox26.Text = ComunDive : TextBox27.Text = NAffDive
            STASCHE.Visible = True
            ControlloCostoTessera()
            CheckBox13.Visible = False
        End If
        ' No record for the year: the activity boxes are locked, the date is emptied and RegTess
        ' is offered.
        If Tesseram = "KO" Then
            Timer1.Start()
            LBA = 2
            If NumTessAff = "PROPOSTA" Then
                Label1.Text = " Il socio Ha Prenotato per l'anno " & AnnoR
            Else
                Label1.Text = "tessera non rinnovata per l'anno " + AnnoR.ToString
            End If


            CheckBox4.Checked = False

            Modifica.Visible = False
            CheckBox1.Enabled = False : CheckBox2.Enabled = False
            CheckBox3.Enabled = False : CheckBox8.Enabled = False
            CheckBox12.Enabled = False
            RegTess.Visible = True
            TextBox8.Text = ""
            STASCHE.Visible = False


            ' A year earlier than anno is locked: CheckBox4 is ticked, and the save, edit and
            ' register buttons are all hidden.
            If AnnoR.ToString < anno Then

                MsgBox("La Tessera per l'anno " & AnnoR & " Non si può piu modificare !!", MsgBoxStyle.Exclamation, "CONTROLLO TESSERAMENTO")
                CheckBox4.Checked = True
                SALVACLI.Visible = False
                Modifica.Visible = False
                RegTess.Visible = False
            End If


        End If


    End Sub

    ''' <summary>
    ''' ControllaSocio needs a non-empty nome, so the selected name is stored there before the call.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ListBox1.Visible = False
        nome = ListBox1.SelectedItem
        ComboBox1.Visible = False
        TextBox1.Visible = True

        ControllaSocio()

    End Sub

    ''' <summary>
    ''' Starts a new record dated today. Unticking CheckBox4 lets SALVACLI_Click save, and Azione
    ''' NUOVO makes it call RegistraTessere.
    ''' </summary>
    Private Sub RegTess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegTess.Click
        TextBox15.Enabled = True
        Label1.ForeColor = Color.Blue
        Timer1.Stop()
        CheckBox1.Enabled = True
        CheckBox2.Enabled = True
        CheckBox3.Enabled = True
        CheckBox8.Enabled = True
        CheckBox12.Enabled = True

        TextBox8.Text = Now.Date
        CheckBox4.Checked = False

        CheckBox13.Enabled = True
        provenienza = "RINNOVO"
        Label10.Text = provenienza
        Azione = "NUOVO"
        RegTess.Visible = False
        Vedi_elencoTessere()

    End Sub

    ''' <summary>
    ''' Unless CheckBox13 is ticked, TextBox15 must hold a nonzero number or the word NO. Val reads
    ''' leading digits, so 12A passes as 12, while ABC reads as 0 and is refused. With NO, TextBox27
    ''' must also hold a nonzero number.
    ''' </summary>
    Private Sub SALVACLI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SALVACLI.Click

        Label34.Visible = True

        Label1.ForeColor = Color.Blue
        Label1.Text = "Rinnovo  tesseramento"


        If CheckBox13.Checked = True Then

        Else
            If TextBox1.Text = "" Then
                Exit Sub
            End If

            If Val(TextBox15.Text) = 0 And TextBox15.Text <> "NO" Then

                MsgBox("DEVI INSERIRE IL NUMERO TESSERA AFFIGLIAZIONE", MsgBoxStyle.Exclamation)
                Exit Sub

            End If

            If TextBox15.Text = "NO" And Val(TextBox27.Text) = 0 Then

                MsgBox("DEVI INSERIRE IL COMUNE E IL " & vbCr &
                       "  NUMERO TESSERA AFFIGLIAZIONE", MsgBoxStyle.Exclamation)
                Exit Sub

            End If


        End If

        ' With CheckBox4 ticked, nothing is written; only the labels set above change.
        If CheckBox4.Checked = True Then

        Else
            If Azione <> "NUOVO" And Azione <> "MODIFICA" Then Exit Sub

            RegTess.Visible = False
            ListBox1.Visible = False

            CodSoc = TextBox7.Text

            DataRinn = TextBox8.Text
            annotessera = TextBox9.Text

            NumTessAff = TextBox15.Text
            ' The comune and its number are stored only when the affiliation number is NO;
            ' otherwise both are saved as "-".
            If NumTessAff <> "NO" Then
                ComunDive = "-"
                NAffDive = "-"
            Else
                ComunDive = TextBox26.Text
                NAffDive = TextBox27.Text

            End If

            ' Encodes the boxes back into the codes ControllaSocio decodes. An unticked main box
            ' gives NO, a ticked one gives SI, and a ticked one with its pair gives SI / SI. A
            ' ticked pair alone still gives NO.
            If CheckBox1.Checked = True Then
                AttivPisc = "SI"
                If CheckBox5.Checked = True Then AttivPisc = "SI / SI"
            Else
                AttivPisc = "NO"
            End If
            If CheckBox2.Checked = True Then
                AttivPale = "SI"
                If CheckBox6.Checked = True Then AttivPale = "SI / SI"
            Else
                AttivPale = "NO"
            End If

            If CheckBox3.Checked = True Then
                AttivBallo = "SI"
                If CheckBox7.Checked = True Then AttivBallo = "SI / SI"
            Else
                AttivBallo = "NO"
            End If

            If CheckBox8.Checked = True Then
                AttivGinn = "SI"
                If CheckBox9.Checked = True Then AttivGinn = "SI / SI"
            Else
                AttivGinn = "NO"
            End If
            If CheckBox12.Checked = True Then
                AttivBGrup = "SI"
                If CheckBox11.Checked = True Then AttivBGrup = "SI / SI"
            Else
                AttivBGrup = "NO"
            End If

            If Azione = "NUOVO" Then RegistraTessere()
            If Azione = "MODIFICA" Then ModificaTessere()
            Label10.Text = Azione

            ' For a new record, the amount in Label11 and the one in Label21 are each posted only
            ' when above zero, and the ANCE sheet prints only when the total in TextBox11 is above
            ' zero.
            If Azione = "NUOVO" Then
                If Val(Label11.Text) > 0 Then RegistraPagamTess()
                ' registraTessAFF sets Azione to TESSERAMENTO. The enclosing If has already been
                ' entered, so the print below still runs.
                If Val(Label21.Text) > 0 Then registraTessAFF()

                If Val(TextBox11.Text) > 0 Then
                    Label34.Visible = True
                    Timer1.Stop()
                    stampa_sheda_TesseraANCE()
                End If

            End If
            ' The receipt prints for new and edited records alike whenever TextBox11 is above
            ' zero.
            If Val(TextBox11.Text) > 0 Then
                Label34.Visible = False
                Timer1.Stop()
                Stm_Ricevuta_Tessera()
            End If

            ' Put back to NUOVO because registraTessAFF may have changed it, leaving the form
            ' ready for the next entry.
            Azione = "NUOVO"
            Modifica.Visible = False
            pulisci_text()

            Label15.Text = CodAddTess
            Label17.Text = DescrAddTess

            ControlloCostoTessera()
            Label22.Text = CodTesAFF
            Label23.Text = DesTesAFF
            Label1.ForeColor = Color.Blue
            Label1.Text = "Rinnovo  tesseramento"
            Label10.Text = Azione

            Label34.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Fills the shared movement variables and then calls ScriviPrimaNota. The amount comes from
    ''' Label11, the code and description from Label15 and Label17, and the date from TextBox8,
    ''' under group 002. The operator comes from Paginiz.
    ''' </summary>
    Public Sub RegistraPagamTess()
        CodSocMov = TextBox7.Text : Movim = Label15.Text : ImMov = Label11.Text
        MotMov = Label17.Text : DaMov = TextBox8.Text : docMov = "Contanti"
        TipMov = TextBox19.Text : NumAss = "-" : AnnoGest = TextBox9.Text
        CodGrup = "002" : DescrizDoc = "-" : NRicevStra = "-"
        OperatoreMov = Paginiz.Label90.Text
        ScriviPrimaNota()
    End Sub


    ''' <summary>
    ''' Posts the amount in Label21 under group 003; a zero or non-numeric amount posts nothing.
    ''' When CheckBox13 is ticked, it books code TP01 instead of the code in Label22. Azione is left
    ''' at TESSERAMENTO afterwards.
    ''' </summary>
    Public Sub registraTessAFF()
        If Val(Label21.Text) = 0 Then Exit Sub
        CodSocMov = TextBox7.Text

        If CheckBox13.Checked = True Then
            Movim = "TP01"
        Else
            Movim = Label22.Text
        End If

        ImMov = Label21.Text
        MotMov = Label23.Text : DaMov = TextBox8.Text : docMov = "Contanti"
        TipMov = TextBox20.Text : NumAss = "-" : AnnoGest = TextBox9.Text
        CodGrup = "003" : DescrizDoc = "-" : NRicevStra = "-"
        OperatoreMov = Paginiz.Label90.Text
        Azione = "TESSERAMENTO"
        ScriviPrimaNota()
    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Without AttivoFlag10 set to SI, the user gets NoAutorizzazione and GestTessAff is not
        ' opened. Otherwise avvio runs before Show, and this form is hidden rather than closed.
        If AttivoFlag10 <> "SI" Then NoAutorizzazione() : Exit Sub
        provenienza = "TESSERAMENTO"
        GestTessAff.avvio()
        GestTessAff.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Runs on ValueChanged despite its name. The picked date goes to TextBox8 and the cost is
    ''' recomputed for it.
    ''' </summary>
    Private Sub DateTimePicker1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        TextBox8.Text = CDate(DateTimePicker1.Text)
        ControlloCostoTessera()

    End Sub

    ''' <summary>
    ''' Unticking a main activity box also clears its pair, so a pair is never left ticked on its
    ''' own. CheckBox2, 3, 8 and 12 follow the same rule.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click

        If CheckBox1.Checked = False Then CheckBox5.Checked = False

    End Sub

    ''' <summary>
    ''' Ticking CheckBox10 zeroes the fee; unticking restores CostoTotaleTessera. The total paid and
    ''' its words follow, as ControlloCostoTessera adds the card cost to the fee.
    ''' </summary>
    Private Sub CheckBox10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox10.Click
        If CheckBox10.Checked = True Then cifra = "0" : Label11.Text = Format(cifra, "##,##0.00")
        If CheckBox10.Checked = False Then cifra = CostoTotaleTessera : Label11.Text = Format(cifra, "##,##0.00")
        ' TextBox11 receives the total, which SALVACLI_Click checks to decide whether anything
        ' prints.
        cifra = cifra + CostTessAff : Label32.Text = NumeroInLettere(cifra) : TextBox11.Text = cifra
    End Sub

    ''' <summary>
    ''' The pairs are exclusive. CheckBox11 stays clear unless CheckBox12 is ticked, ticking it
    ''' clears the other four pairs, and ConAtt shows only while a pair is ticked. Setting Checked
    ''' in code raises no Click, so clearing the others runs none of their handlers.
    ''' </summary>
    Private Sub CheckBox11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox11.Click

        If CheckBox12.Checked = False Then
            CheckBox11.Checked = False
            ConAtt.Visible = False
            Exit Sub
        End If

        If CheckBox11.Checked = False Then
            ConAtt.Visible = False
            Exit Sub
        End If
        If CheckBox11.Checked = True Then
            CheckBox6.Checked = False
            CheckBox7.Checked = False
            CheckBox9.Checked = False
            CheckBox5.Checked = False
            ConAtt.Visible = True
            Exit Sub
        End If

    End Sub

    Private Sub CheckBox12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox12.Click

        If CheckBox12.Checked = False Then CheckBox11.Checked = False
    End Sub

    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.Click

        If CheckBox2.Checked = False Then CheckBox6.Checked = False

    End Sub

    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click

        If CheckBox3.Checked = False Then CheckBox7.Checked = False

    End Sub

    ''' <summary>
    ''' The same rule as CheckBox11_Click, for CheckBox5 and its main box CheckBox1.
    ''' </summary>
    Private Sub CheckBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.Click

        If CheckBox1.Checked = False Then
            CheckBox5.Checked = False
            ConAtt.Visible = False
            Exit Sub
        End If
        If CheckBox5.Checked = False Then
            ConAtt.Visible = False
            Exit Sub
        End If
        If CheckBox5.Checked = True Then
            CheckBox6.Checked = False
            CheckBox7.Checked = False
            CheckBox9.Checked = False
            CheckBox11.Checked = False
            ConAtt.Visible = True
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' The same rule as CheckBox11_Click, for CheckBox6 and its main box CheckBox2.
    ''' </summary>
    Private Sub CheckBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.Click

        If CheckBox2.Checked = False Then
            CheckBox6.Checked = False
            ConAtt.Visible = False
            Exit Sub
        End If
        If CheckBox6.Checked = False Then
            ConAtt.Visible = False
            Exit Sub
        End If
        If CheckBox6.Checked = True Then
            CheckBox5.Checked = False
            CheckBox7.Checked = False
            CheckBox9.Checked = False
            CheckBox11.Checked = False
            ConAtt.Visible = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The same rule as CheckBox11_Click, for CheckBox7 and its main box CheckBox3.
    ''' </summary>
    Private Sub CheckBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox7.Click

        If CheckBox3.Checked = False Then
            CheckBox7.Checked = False
            ConAtt.Visible = False
            Exit Sub
        End If
        If CheckBox7.Checked = False Then
            ConAtt.Visible = False
            Exit Sub
        End If
        If CheckBox7.Checked = True Then
            CheckBox5.Checked = False
            CheckBox6.Checked = False
            CheckBox9.Checked = False
            CheckBox11.Checked = False
            ConAtt.Visible = True
            Exit Sub
        End If

    End Sub

    Private Sub CheckBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.Click

        If CheckBox8.Checked = False Then CheckBox9.Checked = False
    End Sub

    ''' <summary>
    ''' The same rule as CheckBox11_Click, for CheckBox9 and its main box CheckBox8.
    ''' </summary>
    Private Sub CheckBox9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.Click

        If CheckBox8.Checked = False Then
            CheckBox9.Checked = False
            ConAtt.Visible = False
            Exit Sub
        End If
        If CheckBox9.Checked = False Then
            ConAtt.Visible = False
            Exit Sub
        End If
        If CheckBox9.Checked = True Then
            CheckBox5.Checked = False
            CheckBox6.Checked = False
            CheckBox7.Checked = False
            CheckBox11.Checked = False
            ConAtt.Visible = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Steps back one year: a year N in TextBox9 becomes N - 1 and the entry is reloaded. If a
    ''' record exists for that year it is shown and nothing more runs; otherwise the cost is
    ''' recomputed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Modifica.Visible = False
        Label1.ForeColor = Color.Blue
        Label1.Text = "Rinnovo  tesseramento"
        CheckBox4.Checked = False

        TextBox9.Text = Val(TextBox9.Text) - 1
        TextBox8.Text = dd
        TextBox15.Text = ""
        ControllaSocio()
        If Tesseram = "OK" Then Exit Sub

        ' Cleared so that only a STOP set by this ControlloCostoTessera call sends the form to
        ' nuovosoc.
        Procedura = ""
        ControlloCostoTessera()
        If Procedura = "STOP" Then nuovosoc()

    End Sub

    ''' <summary>
    ''' Calls nuovosoc directly, the same routine Button1_Click falls back to.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        nuovosoc()

    End Sub


End Class
