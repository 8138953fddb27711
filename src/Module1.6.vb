' Loads an existing event booking from MovimentiEV for the person identified by the shared
' variables codcl and nome, and fills the Contr_Soci form so the booking can be edited.
' ControlloPrenotazione reads the booking rows, then calls TrovaNonSocio (for non-members) or
' trovanome (for members) to fill the personal data. It then reads the matching PrimaNota ledger
' row and sets the form's buttons and radio choices. All data moves through module-level variables
' (rst, rst2, numprenot, CodClieEve and others), and each routine opens and closes its own shared
' connection. controlladata copies datacontrll into datacontrollata only when it is not empty.
Partial Module Module1
    Sub ControlloPrenotazione()
        ' RISERVATO ai SOCI con GESTIONE
        pre = "NO"
        Contr_Soci.ComboBox1.Visible = False
        Contr_Soci.TextBox1.Visible = True

        np = Val(numprenot)
        ConnessioneE.Open()
        ' Every non-member booking is stored under the code "NONS", so the name is also needed to
        ' pick out the right person; members are found by their code alone.
        If codcl = "NONS" Then
            Dim comando5a0 As New OleDb.OleDbCommand("SELECT * From MovimentiEV Where MovimentiEV.CodiceSocioEV=? and MovimentiEV.NomeNonSocio=?")
            comando5a0.Parameters.AddWithValue("@CodiceSocioEV", codcl & "")
            comando5a0.Parameters.AddWithValue("@NomeNonSocio", nome & "")
            comando5a0.Connection = ConnessioneE
            rst = comando5a0.ExecuteReader
        Else
            Dim comando5a As New OleDb.OleDbCommand("SELECT * From MovimentiEV Where MovimentiEV.CodiceSocioEV=?")
            comando5a.Parameters.AddWithValue("@CodiceSocioEV", codcl & "")
            comando5a.Connection = ConnessioneE
            rst = comando5a.ExecuteReader
        End If
        ' If several rows match, each one overwrites the shared variables, so the last row read is
        ' what the form shows.
        While rst.Read

            numprenot = rst!Prenotazione
            np = numprenot

            DatVersEve = rst!DataVersamentoEV
            CodClieEve = rst!CodiceSocioEV
            CodMoviEve = rst!CodiveMovimentoEV
            ImpContEve = rst!ImportoVersatoEV
            MezzTraspEve = rst!MezzoTrasportoEV
            NumRegPriNot = rst!NumRegistroPrimanota
            NomeNonSoc = rst!NomeNonSocio
            TeleNonSoc = rst!TelefonoNonSocio
            StatoPrenot = rst!StatoPrenotazione

            ' The "-" placeholder is turned into an empty string so that the transport and status
            ' checks further down treat it as missing.
            If MezzTraspEve = "-" Then
                MezzTraspEve = ""
            End If

            If TeleNonSoc = "-" Then
                TeleNonSoc = ""
            End If

            If StatoPrenot = "-" Then
                StatoPrenot = ""
            End If

            NNonSocio = rst!NumNonSocio

            CSocio = CodClieEve
            Cmovimento = CodMoviEve
            DataMovimento = DatVersEve
            pre = "SI"

        End While
        ConnessioneE.Close()

        If pre = "NO" Then

        Else
            ' Member codes are compared with Val, so "0012" and "12" count as the same member.
            If CodClieEve = "NONS" And NomeNonSoc = nome Then

                ' prelievo il nome, l'indirizzo e la prenotazione

                Contr_Soci.TextBox29.Text = AnniSocio
                Contr_Soci.TextBox30.Text = numprenot
                Contr_Soci.TextBox7.Text = CodClieEve
                Contr_Soci.TextBox31.Visible = True
                Contr_Soci.Label32.Visible = True
                Contr_Soci.TextBox31.Text = NNonSocio
                Contr_Soci.Modifica.Visible = True
                Contr_Soci.CheckBox1.Checked = True
                Contr_Soci.TextBox8.Text = DatVersEve
                Contr_Soci.TextBox12.Text = Val(NumRegPriNot)
                ' A bare "0" becomes "0,00" before it is put into cifra, matching the comma
                ' decimal separator used for amounts.
                If ImpContEve = "0" Then
                    ImpContEve = "0,00"
                End If
                cifra = ImpContEve
                ' The formatted text, with two decimals and digit grouping, is also what
                ' NumeroInLettere turns into words on the next line.
                Contr_Soci.TextBox13.Text = Format((cifra), "##,##0.00")

                Contr_Soci.Label13.Text = NumeroInLettere(Contr_Soci.TextBox13.Text)
                ' TrovaNonSocio fills the NCli variables and most of the boxes; the lines below
                ' write them again and also set TextBox4 with the city, which TrovaNonSocio does
                ' not fill.
                TrovaNonSocio()
                Contr_Soci.TextBox1.Text = NomeNCli
                Contr_Soci.TextBox2.Text = ViaNCli
                Contr_Soci.TextBox3.Text = CapNCli
                Contr_Soci.TextBox4.Text = CittaNCli
                Contr_Soci.TextBox21.Text = TeleNCli
                Contr_Soci.TextBox6.Text = CodfisNCli
                Contr_Soci.TextBox5.Text = DatNascNCli
                Contr_Soci.Button3.Visible = True

            ElseIf CodClieEve <> "NONS" And Val(CodClieEve) = Val(codcl) Then

                'prelievo solo i dati della prenotazione
                Contr_Soci.TextBox29.Text = AnniSocio
                Contr_Soci.TextBox30.Text = numprenot
                Call trovanome()
                Contr_Soci.TextBox8.Text = DatVersEve
                If ImpContEve = "0" Then
                    ImpContEve = "0,00"
                End If
                cifra = ImpContEve
                Contr_Soci.TextBox13.Text = Format((cifra), "##,##0.00")

                Contr_Soci.Label13.Text = NumeroInLettere(Contr_Soci.TextBox13.Text)
                Contr_Soci.Button3.Visible = True
            Else

            End If
            ' The ledger row is matched on movement code, date, member code and the booking number
            ' held in RicevutaStra, and it is read through Connessione, not ConnessioneE.
            Dim comando10A As New OleDb.OleDbCommand("SELECT * From PrimaNota Where PrimaNota.Movimento=? and PrimaNota.DataMov=? and PrimaNota.CodiceSocioMov=? and PrimaNota.RicevutaStra=?")
            comando10A.Parameters.AddWithValue("@Movimento", Trim(Cmovimento))
            comando10A.Parameters.AddWithValue("@DataMov", DataMovimento & "")
            comando10A.Parameters.AddWithValue("@CodiceSocioMov", CSocio & "")
            comando10A.Parameters.AddWithValue("@RicevutaStra", numprenot & "")
            Connessione.Open()
            comando10A.Connection = Connessione
            rst = comando10A.ExecuteReader

            ' When several rows match, the last one wins; TextBox12 is written again after the
            ' loop as Val(NumRegPriNot).
            While rst.Read
                NumRegPriNot = rst!numeromov
                CodSocMov = rst!CodiceSocioMov
                Movim = rst!Movimento
                ImMov = rst!ImportoMov
                MotMov = rst!MotivoMov
                DaMov = rst!DataMov
                docMov = rst!DocumentoMov
                TipMov = rst!TipoMov
                NumAss = rst!NumeroAssegno
                AnnoGest = rst!AnnoGestione
                CodGrup = rst!CodiceGruppo
                DescrizDoc = rst!Documento
                NRicevStra = rst!RicevutaStra
                Contr_Soci.TextBox18.Text = Movim
                Contr_Soci.TextBox19.Text = DaMov
                Contr_Soci.TextBox15.Text = ImMov
                Contr_Soci.TextBox12.Text = NumRegPriNot
            End While
            Connessione.Close()
            Contr_Soci.Enabled = True
            If MezzTraspEve = "PULMAN" Then
                Contr_Soci.RadioButton1.Checked = True
            End If
            If MezzTraspEve = "MACCHINA" Then
                Contr_Soci.RadioButton2.Checked = True
            End If
            ' A blank transport clears both radio buttons, while any value other than PULMAN or
            ' MACCHINA leaves them as they already were.
            If Trim(MezzTraspEve) = "" Then
                Contr_Soci.RadioButton1.Checked = False
                Contr_Soci.RadioButton2.Checked = False
            End If
            ' A non-empty booking status shows the revocation control and hides Button3.
            If StatoPrenot <> "" Then
                Contr_Soci.Revoc.Visible = True
                Contr_Soci.TextBox22.Text = StatoPrenot
                Contr_Soci.Button3.Visible = False
            End If
            Contr_Soci.CheckBox1.Checked = True
            Contr_Soci.Stampa.Visible = True
            Contr_Soci.TextBox12.Text = Val(NumRegPriNot)
            Contr_Soci.Modifica.Visible = True
            Contr_Soci.SALVACLI.Visible = False
            Contr_Soci.TextBox21.Enabled = False
            ' "MODIFICA" marks the form as editing an existing booking rather than entering a new
            ' one.
            provenienza = "MODIFICA"
            Contr_Soci.Label17.Text = provenienza

        End If
    End Sub
    Sub TrovaNonSocio()

        ' The connection is closed first so that Open does not fail on a connection left open,
        ' because OleDbConnection.Open throws if it is already open.
        ConnessioneS.Close()
        Dim comando7s1 As New OleDb.OleDbCommand("SELECT * From NonSoci Where NonSoci.NomeNSocio=?")
        comando7s1.Parameters.AddWithValue("@NomeNSocio", nome & "")
        ConnessioneS.Open()
        comando7s1.Connection = ConnessioneS
        rst2 = comando7s1.ExecuteReader
        While rst2.Read
            ' The fields are cleared on each row before they are reassigned.
            NomeNCli = ""
            ViaNCli = ""
            CapNCli = ""
            CittaNCli = ""
            TeleNCli = ""
            ProvNCli = ""
            CodfisNCli = ""
            DatNascNCli = ""
            NumeroNCli = ""
            NomeNCli = rst2!NomeNSocio
            ViaNCli = rst2!ViaNSocio
            CapNCli = rst2!CapNSocio
            CittaNCli = rst2!CittaNSocio
            TeleNCli = rst2!TelefonoNSocio
            ProvNCli = rst2!ProvinciaNSocio
            CodfisNCli = rst2!CodFisNSocio
            DatNascNCli = rst2!DataNascitaNS
            NumeroNCli = rst2!NumeroNSocio
            datnasccli = DatNascNCli
            Arch = "SI"
            Contr_Soci.Label33.Text = "CENSITO"

            ' Left-pads the number with zeros to four characters, so "7" becomes "0007"; longer
            ' values are left as they are.
            Do While Len(NumeroNCli) < 4
                NumeroNCli = "0" + NumeroNCli
            Loop

            Contr_Soci.TextBox1.Text = NomeNCli
            Contr_Soci.TextBox2.Text = ViaNCli
            Contr_Soci.TextBox3.Text = CapNCli
            capcity = Contr_Soci.TextBox3.Text

            If Arch <> "SI" And capcity <> " " And capcity <> "-" Then Call cercacitta()

            Contr_Soci.TextBox21.Text = TeleNCli
            Contr_Soci.TextBox31.Text = NumeroNCli
            Contr_Soci.TextBox6.Text = CodfisNCli
            cof = Contr_Soci.TextBox6.Text

            ' xcf is reset so that a "no" left from an earlier check cannot blank this code, and
            ' controllacf runs only on codes of exactly 16 characters.
            xcf = ""
            If Len(CodfisNCli) = 16 Then Call controllacf()
            If xcf = "no" Then
                Contr_Soci.TextBox6.Text = ""
            End If
            Contr_Soci.TextBox5.Text = DatNascNCli
        End While
        ConnessioneS.Close()
    End Sub
    Sub controlladata()
        ' An empty datacontrll leaves the previous datacontrollata unchanged.
        If datacontrll = "" Then

        Else
            datacontrollata = datacontrll
        End If

    End Sub
    Sub trovanome()
        ' The lookup uses CodClieEve, which ControlloPrenotazione set from the booking row, not
        ' codcl.
        Dim comando10g As New OleDb.OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
        comando10g.Parameters.AddWithValue("@Codicesocio", CodClieEve & "")
        ConnessioneS.Open()
        comando10g.Connection = ConnessioneS
        rst = comando10g.ExecuteReader

        While rst.Read
            nomecli = rst!NomeSocio
            viacli = rst!ViaSocio
            capcli = rst!CapSocio
            cittacli = rst!CittaSocio
            datnasccli = rst!DataNascita
            CodFisCli = rst!CodFisSocio
            numcli = rst!Codicesocio
            telecli = rst!TelefonoSocio
            If telecli = "-" Then telecli = ""
            CompagnoSoc = rst!NomeCompagno

        End While
        ' The connection is closed before TrovaCompagno runs and is opened again for the
        ' membership-card query.
        ConnessioneS.Close()
        Contr_Soci.TextBox1.Text = nomecli
        Contr_Soci.TextBox2.Text = viacli
        Contr_Soci.TextBox3.Text = capcli
        Contr_Soci.TextBox4.Text = cittacli
        Contr_Soci.TextBox5.Text = datnasccli
        Contr_Soci.TextBox6.Text = CodFisCli
        Contr_Soci.TextBox7.Text = numcli
        Contr_Soci.TextBox21.Text = telecli
        ' The partner lookup runs only when NomeCompagno is not "-"; if no member row was read,
        ' CompagnoSoc keeps its earlier value.
        If CompagnoSoc <> "-" Then Call Contr_Soci.TrovaCompagno()
        ' Looks up the card number for year anno using the code just written into TextBox7; if no
        ' row is found, TextBox35 keeps its earlier text.
        Dim comando10ah As New OleDb.OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=? and tessere.AnnoTessera=?")
        comando10ah.Parameters.AddWithValue("@CodiceTesSocio", Trim(Contr_Soci.TextBox7.Text))
        comando10ah.Parameters.AddWithValue("@AnnoTessera", Trim(anno))
        ConnessioneS.Open()
        comando10ah.Connection = ConnessioneS
        rst = comando10ah.ExecuteReader
        While rst.Read
            CodSoc = rst!CodiceTesSocio
            NumTessAff = rst!tesseraaff
            Contr_Soci.TextBox35.Text = NumTessAff
        End While
        ConnessioneS.Close()

    End Sub
End Module
