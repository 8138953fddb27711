' Moves module-level variables into and out of an OleDb database and fills form lists and text
' boxes with what it reads. Each routine first closes a shared connection (Connessione or
' ConnessioneS), builds a command whose positional "?" parameters are added in placeholder order,
' opens, executes and closes again, so callers must set the globals beforehand. Readers leave
' their row values in shared globals such as NotaPre, SocCred, ImpCred and nome, which other
' routines here overwrite. Leggi_CreditoSoci and Cerca_CreditoSoci run a second query on
' ConnessioneS for each credit row while the outer reader stays open.
Imports System.Data.OleDb

Partial Module DataBase

    Public Sub RegistraComunicazione()

        ' Closing first means the Open below does not throw when an earlier call left the
        ' connection open; Close on a closed connection does nothing.
        ConnessioneS.Close()

        Dim cmdPre As New OleDbCommand("INSERT INTO Comunicazioni (SocioComunic , OggettoComunic, DataComunic, TestoComunic) VALUES (?, ?, ?, ?);")
        ' Appending "" turns Nothing into an empty string, so every parameter is a string; OleDb
        ' ignores the "?" names and binds by order, so the four Adds must follow the column list.
        cmdPre.Parameters.AddWithValue("?", SocioCom & "")
        cmdPre.Parameters.AddWithValue("?", OggettoCom & "")
        cmdPre.Parameters.AddWithValue("?", DataCom & "")
        cmdPre.Parameters.AddWithValue("?", TestoCom & "")
        ConnessioneS.Open()
        cmdPre.Connection = ConnessioneS
        cmdPre.ExecuteNonQuery()
        ConnessioneS.Close()

    End Sub

    Public Sub sciviprotocollo()
        Connessione.Close()
        ' The eight parameters are bound by position, so NProt through EProt must stay in the
        ' order of the column list.
        Dim cmdPre As New OleDbCommand("INSERT INTO Protocolli (NumeroProt,AnnoProt,SituazioneProt, DataProt,OggettoProt,DestinatarioProt,ModalitaInvioProt,EmailProt) values (? , ? , ? , ? , ? , ? , ?, ?);")
        cmdPre.Parameters.AddWithValue("?", NProt & "")
        cmdPre.Parameters.AddWithValue("?", AProt & "")
        cmdPre.Parameters.AddWithValue("?", SProt & "")
        cmdPre.Parameters.AddWithValue("?", DProt & "")
        cmdPre.Parameters.AddWithValue("?", OProt & "")
        cmdPre.Parameters.AddWithValue("?", DeProt & "")
        cmdPre.Parameters.AddWithValue("?", MIProt & "")
        cmdPre.Parameters.AddWithValue("?", EProt & "")
        Connessione.Open()
        cmdPre.Connection = Connessione
        cmdPre.ExecuteNonQuery()
        Connessione.Close()
    End Sub


    Public Sub LeggeNote()
        ' All four lists are cleared first so that repeated calls do not duplicate entries.
        InsNote.ListBox1.Items.Clear()
        PrimNot.ComboBox1.Items.Clear()
        Scadenzario.ComboBox4.Items.Clear()
        PrimNot.ListBox1.Items.Clear()
        ' np starts at 1 and ends one past the number of rows read.
        np = 1
        Connessione.Close()
        Dim cmdPre As New OleDbCommand("SELECT * From noteprest")
        Connessione.Open()
        cmdPre.Connection = Connessione


        rst1 = cmdPre.ExecuteReader
        While rst1.Read = True
            NumePre = rst1.Item("CodicePrest")
            NotaPre = rst1.Item("Notaprest")
            VoceCosti = rst1.Item("VoceCostoPrest")
            ' VoceCosti and TipoPre are overwritten on each row, so after the loop they hold the
            ' last row's values.
            TipoPre = rst1.Item("Movimento")
            ' InsNote gets "code - note", for example code "A1" and note "Quota" give "A1 -
            ' Quota".
            w = NumePre & " - " & NotaPre

            InsNote.ListBox1.Items.Add(w)
            ' Pads the note with spaces to at least 44 characters so the other three lists show
            ' fixed-width entries; a longer note is left as it is, not cut.
            Do Until Len(NotaPre) >= 44
                NotaPre = NotaPre & " "
            Loop


            w = NotaPre
            PrimNot.ComboBox1.Items.Add(w)
            PrimNot.ListBox1.Items.Add(w)
            Scadenzario.ComboBox4.Items.Add(w)
            np = np + 1
        End While
        Connessione.Close()
    End Sub
    Public Sub leggi_gruppomovimento()

        PrimNot.ComboBox2.Items.Clear()
        ' cgr ends as the number of groups read; only the description is listed, and CodGrupMov
        ' keeps the last row's code.
        cgr = 0
        Connessione.Close()
        Dim cmdPre As New OleDbCommand("SELECT * From GruppoMov")
        Connessione.Open()
        cmdPre.Connection = Connessione


        rst1 = cmdPre.ExecuteReader
        While rst1.Read = True
            CodGrupMov = rst1.Item("CodiceGruppo")
            DescGrupMov = rst1.Item("DescrizioneGruppo")
            w = DescGrupMov
            PrimNot.ComboBox2.Items.Add(w)
            cgr = cgr + 1
        End While
        Connessione.Close()
    End Sub

    Public Sub Leggi_CreditoSoci()

        Connessione.Close()
        ConnessioneS.Close()
        Paginiz.ListBox4.Items.Clear()

        ' Any runtime error jumps to ERR, which closes Connessione, calls AggiungiCreditoSoci and
        ' shows Button5.
        On Error GoTo ERR

        Dim cmdPre As OleDbCommand
        ' crsint is the running total of the amounts added to ListBox4.
        Dim crsint As Object
        Dim nomeidsocio As String
        crsint = 0
        nomeidsocio = ""
        cgr = 0
        cmdPre = New OleDbCommand("SELECT * From CreditoSoci")
        Connessione.Open()
        cmdPre.Connection = Connessione
        rst1 = cmdPre.ExecuteReader
        While rst1.Read = True
            AnnoCred = ""
            CodCred = ""
            ImpCred = ""
            datRimbCred = ""
            SocCred = ""
            AnnoCred = rst1.Item("AnnoCredito")
            CodCred = rst1.Item("CodiceCredito")
            ImpCred = rst1.Item("InportoCredito")
            datRimbCred = rst1.Item("DataRimbCredito")
            SocCred = rst1.Item("SocioCredito")
            AnnoR = anno - 1

            ' Rows older than the previous year go to label 5, the next row; with anno 10, AnnoR
            ' is 9, so a credit of year 8 is skipped and years 9 and 10 are kept.
            If Val(AnnoCred) < AnnoR Then GoTo 5
            ' For "NONS" codes, characters 6 to 9 are taken as the non-member number; after the
            ' name lookup the code jumps to label 2 to build the padded number, bypassing the soci
            ' query.
            If Left(SocCred, 4) = "NONS" Then
                a = a
                NumeroNCli = Mid(SocCred, 6, 4)
                trova_nonsocio()
                nome = NomeNCli
                If nome = "" Then GoTo 4
                cgr = cgr + 1
                nomeidsocio = Trim(Str(cgr))
                GoTo 2
            End If


            ' The creation date is read only on the member path.
            datCreaCred = rst1.Item("DataCreaCredito")

            NumSoc = SocCred
            ' cgr is incremented before the name lookup and the VEDI filter, so it counts credits
            ' in the year window rather than lines listed, and it drives the visibility of Crediti
            ' below.
            cgr = cgr + 1

            ' This query runs on ConnessioneS while rst1 is still reading on Connessione;
            ' ConnessioneS is closed at label 4 for each row.
            Dim cmdRcli As New OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
            cmdRcli.Parameters.AddWithValue("?", NumSoc & "")
            ConnessioneS.Open()
            cmdRcli.Connection = ConnessioneS
            rst = cmdRcli.ExecuteReader
            While rst.Read = True
                nome = rst("NomeSocio")
                lungh = Len(nome)
                ' At label 2 the number is left-padded with zeros to four characters: cgr 7 gives
                ' Str " 7", Trim "7", then "0007"; label 1 pads the name with spaces to 24
                ' characters.
                nomeidsocio = Trim(Str(cgr))
2:              If Len(nomeidsocio) < 4 Then
                    nomeidsocio = "0" & nomeidsocio
                    GoTo 2
                End If
1:              If Len(nome) < 24 Then

                    nome = nome & " "
                    GoTo 1
                End If

            End While
            If nome = "" Then GoTo 4
            w = ""
            ' datRimbCred "-" means not yet repaid: with Label57 "VEDI" only repaid credits are
            ' listed (label 3), otherwise only unpaid ones.
            If Paginiz.Label57.Text = "VEDI" And datRimbCred = "-" Then GoTo 4
            If datRimbCred <> "-" Then GoTo 3


            w = nomeidsocio & " - " & nome & " - " & ImpCred
            crsint = crsint + ImpCred
            cifra = crsint
            Paginiz.ListBox4.Items.Add(w)
            ' The total is formatted with group separators and two decimals, so 1234.5 shows as
            ' "1,234.50" in a culture that uses commas for grouping.
            Paginiz.Label56.Text = Format(cifra, "##,##0.00")
            GoTo 4

3:          If Paginiz.Label57.Text = "VEDI" Then


                w = nome & " - " & ImpCred & " - " & datRimbCred
                crsint = crsint + ImpCred
                cifra = crsint
                Paginiz.ListBox4.Items.Add(w)
                Paginiz.Label56.Text = Format(cifra, "##,##0.00")
            End If
4:          ConnessioneS.Close()
5:
        End While

        Connessione.Close()
        ' Crediti is shown when at least one credit was counted, otherwise Button5.
        If cgr > 0 Then
            Paginiz.Crediti.Visible = True
            Paginiz.Button5.Visible = False
        End If
        If cgr = 0 Then
            Paginiz.Button5.Visible = True
            Paginiz.Crediti.Visible = False
        End If
        Exit Sub
ERR:
        Connessione.Close()
        AggiungiCreditoSoci()
        Paginiz.Button5.Visible = True
    End Sub
    Public Sub scrivi_CreditoSoci()
        Connessione.Close()
        ' The six values are bound by position, AnnoCred to SocCred, matching the column list.
        Dim cmdPre2 As New OleDbCommand("INSERT INTO CreditoSoci (AnnoCredito,CodiceCredito,InportoCredito, DataRimbCredito,DataCreaCredito,SocioCredito) values (? , ? , ? , ? , ? , ?);")
        cmdPre2.Parameters.AddWithValue("?", AnnoCred & "")
        cmdPre2.Parameters.AddWithValue("?", CodCred & "")
        cmdPre2.Parameters.AddWithValue("?", ImpCred & "")
        cmdPre2.Parameters.AddWithValue("?", datRimbCred & "")
        cmdPre2.Parameters.AddWithValue("?", datCreaCred & "")
        cmdPre2.Parameters.AddWithValue("?", SocCred & "")
        Connessione.Open()
        cmdPre2.Connection = Connessione

        cmdPre2.ExecuteNonQuery()
        Connessione.Close()
    End Sub
    Public Sub modifica_CreditoSoci()
        Connessione.Close()
        ' The row is matched on member, year, code and creation date as shown on the form, so the
        ' member's other credits of that year keep their values.
        Dim cmdPre As New OleDbCommand("UPDATE CreditoSoci SET CreditoSoci.AnnoCredito= ? , CreditoSoci.CodiceCredito=?,CreditoSoci.InportoCredito=?, CreditoSoci.DataRimbCredito=?, CreditoSoci.DataCreaCredito=?, CreditoSoci.SocioCredito=? WHERE CreditoSoci.SocioCredito= ? and CreditoSoci.AnnoCredito= ? and CreditoSoci.CodiceCredito= ? and CreditoSoci.DataCreaCredito= ?")
        cmdPre.Parameters.AddWithValue("?", AnnoCred & "")
        cmdPre.Parameters.AddWithValue("?", CodCred & "")
        cmdPre.Parameters.AddWithValue("?", ImpCred & "")
        cmdPre.Parameters.AddWithValue("?", datRimbCred & "")
        cmdPre.Parameters.AddWithValue("?", datCreaCred & "")
        cmdPre.Parameters.AddWithValue("?", SocCred & "")
        ' The same globals fill SET and WHERE, so only InportoCredito and DataRimbCredito can
        ' really change; if a key global was altered, WHERE matches no row and nothing is updated.
        cmdPre.Parameters.AddWithValue("?", SocCred & "")
        cmdPre.Parameters.AddWithValue("?", AnnoCred & "")
        cmdPre.Parameters.AddWithValue("?", CodCred & "")
        cmdPre.Parameters.AddWithValue("?", datCreaCred & "")
        Connessione.Open()
        cmdPre.Connection = Connessione

        cmdPre.ExecuteNonQuery()
        Connessione.Close()
    End Sub
    Public Sub Cerca_CreditoSoci()

        Connessione.Close()
        ConnessioneS.Close()
        AnnoCred = ""
        Dim cnle As Integer = 0
        ImpCred = ""
        datRimbCred = ""
        datCreaCred = ""

        Dim cmdPre As OleDbCommand
        Dim cmdSoc As OleDbCommand
        ' The member code comes from CodClieEve when Azione is "CONTRIBUTI", otherwise from Socio.
        If Azione = "CONTRIBUTI" Then
            SocCred = CodClieEve
        Else
            SocCred = Socio
        End If
        ' A code that is exactly "NONS" leaves at once through fff.
        If SocCred = "NONS" Then GoTo fff
        ' With no code and the form in "NUOVO" mode, the code typed in TextBox2 is used.
        If SocCred = "" And Gest_Crediti.Label10.Text = "NUOVO" Then SocCred = Gest_Crediti.TextBox2.Text
        cmdPre = New OleDbCommand("SELECT * From creditosoci Where creditosoci.sociocredito=?")
        cmdPre.Parameters.AddWithValue("?", SocCred & "")
        ' Its own connection: trovadescrizioni and CercaGruppoMovim below close Connessione.
        Dim cnCr As New OleDbConnection(Connessione.ConnectionString)
        cnCr.Open()
        cmdPre.Connection = cnCr
        rst2 = cmdPre.ExecuteReader
        While rst2.Read
            AnnoCred = rst2("AnnoCredito")
            CodCred = rst2("CodiceCredito")
            ImpCred = rst2("InportoCredito")
            datRimbCred = rst2("DataRimbCredito")
            datCreaCred = rst2("dataCreaCredito")
            SocCred = rst2("SocioCredito")
            ' Unless Label57 is "VEDI", repaid credits are skipped through label 3.
            If Paginiz.Label57.Text <> "VEDI" And datRimbCred <> "-" Then GoTo 3
            If Left(SocCred, 4) = "NONS" Then leggi_SocioCredit()
            ' Closing ConnessioneS here also ends the previous row's rstSoc, which is never
            ' closed, so the Open below can succeed.
            ConnessioneS.Close()

            cmdSoc = New OleDbCommand("SELECT * From soci Where soci.Codicesocio=?")
            cmdSoc.Parameters.AddWithValue("?", SocCred & "")
            ConnessioneS.Open()
            cmdSoc.Connection = ConnessioneS
            Dim rstSoc As OleDbDataReader = cmdSoc.ExecuteReader
            While rstSoc.Read
                nome = rstSoc("NomeSocio")
                Gest_Crediti.TextBox1.Text = nome
                Gest_Crediti.TextBox2.Text = SocCred
                Gest_Crediti.TextBox3.Text = AnnoCred
                Gest_Crediti.TextBox4.Text = CodCred
                ' CodCred is split by position: "1234/567" gives CODICE "1234" and gruppo "567";
                ' the form then shows NotaPre and DescGrupMov as they stand after each call.
                CODICE = Mid(CodCred, 1, 4)
                trovadescrizioni()
                Gest_Crediti.TextBox5.Text = NotaPre
                gruppo = Mid(CodCred, 6, 3)
                CercaGruppoMovim()
                Gest_Crediti.TextBox6.Text = DescGrupMov
                Gest_Crediti.TextBox7.Text = datCreaCred
                Gest_Crediti.TextBox8.Text = ImpCred
                Gest_Crediti.TextBox9.Text = datRimbCred
                cnle = cnle + 1
            End While

            ' The search stops at the first credit whose amount equals Credito by Val, so "50"
            ' matches "50.00"; without a match the form keeps the last credit read.
            If Val(Credito) = Val(ImpCred) Then GoTo 1
3:
        End While
1:      cnCr.Close()
        ' The checkbox is ticked when the credit has a repayment date, that is, anything other
        ' than "-".
        If datRimbCred <> "-" Then
            Gest_Crediti.CheckBox1.Checked = True
        Else
            Gest_Crediti.CheckBox1.Checked = False
        End If
        ' cnle counts soci rows found; with none, the form is not switched to "Modifica" and not
        ' shown.
        If cnle = 0 Then Exit Sub
        Gest_Crediti.Label10.Text = "Modifica"
        If datRimbCred = "-" Then Gest_Crediti.Label11.Text = "Per Registrare il pagamento, spunta -Rimborsa Credito -" Else Gest_Crediti.Label11.Text = "Puoi Modificare il pagamento e poi Clicca su Salva -"
        Gest_Crediti.Show()
fff:
    End Sub
    Public Sub ModificaContoCorrente()

        Connessione.Close()
        ' As in modifica_CreditoSoci, the WHERE uses the same date, movement and amount as SET, so
        ' only Assegno and AnnoGestioneCont can change.
        Dim cmdPre As New OleDbCommand("UPDATE ContoCorrente SET ContoCorrente.DataMovContoC= ? , ContoCorrente.MovimentoConto=?, ContoCorrente.ImpoertMovContoC=?, ContoCorrente.Assegno=?, ContoCorrente.AnnoGestioneCont=? WHERE ContoCorrente.DataMovContoC= ? and ContoCorrente.MovimentoConto= ? and ContoCorrente.ImpoertMovContoC= ?")
        cmdPre.Parameters.AddWithValue("?", DaMovCont & "")
        cmdPre.Parameters.AddWithValue("?", MovimCont & "")
        cmdPre.Parameters.AddWithValue("?", ImMovCont & "")
        cmdPre.Parameters.AddWithValue("?", NumAssCont & "")
        cmdPre.Parameters.AddWithValue("?", AnnoGestCont & "")
        cmdPre.Parameters.AddWithValue("?", DaMovCont & "")
        cmdPre.Parameters.AddWithValue("?", MovimCont & "")
        cmdPre.Parameters.AddWithValue("?", ImMovCont & "")
        Connessione.Open()
        cmdPre.Connection = Connessione

        cmdPre.ExecuteNonQuery()
        Connessione.Close()
    End Sub
    Public Sub scrivifornitori()
        Connessione.Close()

        ' The ten values are bound by position, so CodFornitore must stay last, as in the column
        ' list.
        Dim cmdPre As New OleDbCommand("INSERT INTO Fornitori  (NomeFornitore , IndirizzoFornitore, CittaFornit, CodFiscFornitore, PartIvaFornitore, TelefonoFornitore, PostaElettronica, IbanFornitore, BancaFornitore, CodiceFornitore) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?);")
        cmdPre.Parameters.AddWithValue("?", NomFornitore & "")
        cmdPre.Parameters.AddWithValue("?", IndiFornitore & "")
        cmdPre.Parameters.AddWithValue("?", CittaFornitore & "")
        cmdPre.Parameters.AddWithValue("?", CFiscFornitore & "")
        cmdPre.Parameters.AddWithValue("?", PIvaFornitore & "")
        cmdPre.Parameters.AddWithValue("?", TelefFornitore & "")
        cmdPre.Parameters.AddWithValue("?", emailFornitore & "")
        cmdPre.Parameters.AddWithValue("?", IbanFornitore & "")
        cmdPre.Parameters.AddWithValue("?", bancFornitore & "")
        cmdPre.Parameters.AddWithValue("?", CodFornitore & "")

        Connessione.Open()
        cmdPre.Connection = Connessione

        cmdPre.ExecuteNonQuery()
        Connessione.Close()

    End Sub

    Public Sub ScriviMovAssegni()

        Connessione.Close()

        ' The six cheque fields are bound by position, NumBloc to NCCorr.
        Dim cmdPre As New OleDbCommand("INSERT INTO MovimentiAssegni (NumeroBloc,NumeroAss,DataEmiss, Beneficiario,ImportoAss,NumeroConto) values (? , ? , ? , ? , ? , ?);")
        cmdPre.Parameters.AddWithValue("?", NumBloc & "")
        cmdPre.Parameters.AddWithValue("?", NumeAss & "")
        cmdPre.Parameters.AddWithValue("?", DEmis & "")
        cmdPre.Parameters.AddWithValue("?", Benef & "")
        cmdPre.Parameters.AddWithValue("?", ImpAss & "")
        cmdPre.Parameters.AddWithValue("?", NCCorr & "")
        Connessione.Open()
        cmdPre.Connection = Connessione

        cmdPre.ExecuteNonQuery()
        Connessione.Close()
    End Sub

End Module
