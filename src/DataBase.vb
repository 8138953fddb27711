' Database routines for a shared module: they move data between the shared OleDb connection
' Connessione, module-level variables and form controls. Most routines close the connection first,
' open it, run one query or insert, copy columns into shared variables or combo boxes, and close
' it again. Callers read the results from those variables after the call. TRASFERISCICOMUNI
' imports a semicolon-separated list of municipalities into CittaIt, and the lookups load
' suppliers, centre settings and notes by code. cercacitta runs TrovadatiComune for a postal code
' and/or a city name, then either shows a pick list or copies the city into the active form,
' depending on kz and Azione.
Imports System.Data.OleDb
Imports System.DirectoryServices
Partial Module DataBase


    Public Sub TRASFERISCICOMUNI()
        Dim record As String

        ' The fields are cleared before the file checks, so an early exit leaves them empty.
        Camp1 = ""
        Camp2 = ""
        Camp3 = ""
        Camp4 = ""
        camp5 = ""
        Camp6 = ""
        Camp7 = ""
        Camp8 = ""
        Camp9 = ""

        FILE = "\LISTACOMUNI.txt"
        ' When coming from creation with an address change, the file is read from CartellaOrig and
        ' percorso is reset to that folder, so the existence check below tests the same path.
        ' Otherwise percorso is used as it is.
        If provenienza = "creazione" And Azione = "CAMBIOINDI" Then
            cartellafile = CartellaOrig & FILE
            percorso = CartellaOrig

        Else

            cartellafile = percorso & FILE
        End If
        FileNum = FreeFile()
        ' Dir returns an empty string when nothing matches, so a missing file shows a message and
        ' exits before the connection is opened.
        If Dir(percorso & FILE, FileAttribute.Normal) = "" Then
            MsgBox("Il " & "File " & FILE & "  Non Esiste nella Cartella Indicata ")
            Exit Sub
        End If

        ' The connection is opened once for the whole import, and every insert reuses it.
        Connessione.Open()
        Using SR As New System.IO.StreamReader(cartellafile)
        While (Not SR.EndOfStream)

            RigaLista = SR.ReadLine()
            ' The fields are reset per row, so a skipped row cannot carry over the previous row's
            ' values.
            Camp1 = ""
            Camp2 = ""
            Camp3 = ""
            Camp4 = ""
            camp5 = ""
            Camp6 = ""
            Camp7 = ""
            Camp8 = ""
            Camp9 = ""

            ' Each line needs at least nine fields, because indexes 0 to 8 are read. For example,
            ' "a;b;c;d;e;f;g;h;i" splits into nine elements, and extra fields are ignored.
            arrFlds = Split(RigaLista, ";", , CompareMethod.Binary)


            ' An empty line is skipped before any field beyond index 0 is read.
            If RigaLista = "" Then
                GoTo aa
            End If



            Camp1 = arrFlds(0)
            ' The header row, whose first field is "Istat", is skipped.
            If Camp1 = "Istat" Then
                GoTo aa
            End If


            Camp2 = arrFlds(1)
            ' Apostrophes in the municipality name become spaces, so "Sant'Anna" is stored as
            ' "Sant Anna".
            Camp2 = Replace(Camp2, "'", " ")
            Camp3 = arrFlds(2)
            Camp4 = arrFlds(3)
            camp5 = arrFlds(4)
            Camp6 = arrFlds(5)
            Camp7 = arrFlds(6)
            Camp8 = arrFlds(7)
            Camp9 = arrFlds(8)


            ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls must
            ' follow the column order of this list.
            record = "INSERT INTO " & "CittaIt (" & "Istat" & "," & "Comuni" & "," & "Provincia" & "," & "Regione" & "," & "Prefisso" & "," & "CAP" & "," & "CodFisco" & "," & "Abitanti" & "," & "Link" & ") " & "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?);"

            Dim cmd As OleDbCommand = New OleDbCommand(record)
            cmd.Parameters.AddWithValue("@Istat", Camp1)
            cmd.Parameters.AddWithValue("@Comuni", Camp2)
            cmd.Parameters.AddWithValue("@Provincia", Camp3)
            cmd.Parameters.AddWithValue("@Regione", Camp4)
            cmd.Parameters.AddWithValue("@Prefisso", camp5)
            cmd.Parameters.AddWithValue("@CAP", Camp6)
            cmd.Parameters.AddWithValue("@CodFisco", Camp7)
            cmd.Parameters.AddWithValue("@Abitanti", Camp8)
            cmd.Parameters.AddWithValue("@Link", Camp9)
            cmd.Connection = Connessione
            cmd.ExecuteNonQuery()
' Both skips land here, so RigA counts every line read, including skipped ones.
aa:
            RigA = RigA + 1
        End While
        End Using

        Connessione.Close()
        ' The MANUALE form is hidden only after the whole file has been imported.
        MANUALE.Hide()
    End Sub
  

    ''' <summary>
    ''' Fills three combo boxes with the same supplier names in reader order, counts the rows in nf
    ''' and writes that count to Fornitori.TextBox1.
    ''' </summary>
    Public Sub carica_combo_fornitori()
        nf = 0
        Fornitori.ComboBox1.Items.Clear()
        Scadenzario.ComboBox1.Items.Clear()
        VisuScadenzario.ComboBox1.Items.Clear()
        ' Closing first keeps Open from failing on a connection left open.
        Connessione.Close()

        Dim cmd As OleDbCommand = New OleDbCommand("SELECT * From Fornitori")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        While rst.Read
            NomFornitor = rst("NomeFornitore")
            ' CodFornitore is overwritten on each row, so it ends with the last supplier's code.
            CodFornitore = rst("CodiceFornitore")
            nf = nf + 1
            w = NomFornitor
            Scadenzario.ComboBox1.Items.Add(w)
            VisuScadenzario.ComboBox1.Items.Add(w)
            Fornitori.ComboBox1.Items.Add(w)
        End While
        Connessione.Close()
        Fornitori.TextBox1.Text = nf
    End Sub
    ''' <summary>
    ''' Looks up suppliers by the trimmed nome. With several matches the last row's values remain,
    ''' and with none the shared variables keep their previous values.
    ''' </summary>
    Public Sub trovailfornitor()
        Connessione.Close()

        Dim cmd As OleDbCommand = New OleDbCommand("SELECT * From Fornitori Where Fornitori.NomeFornitore=?")
        cmd.Parameters.AddWithValue("@NomeFornitore", Trim(nome))

        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        While rst.Read
            NomFornitore = rst("NomeFornitore")
            IndiFornitore = rst("IndirizzoFornitore")
            CittaFornitore = rst("CittaFornit")
            CFiscFornitore = rst("CodFiscFornitore")
            PIvaFornitore = rst("PartIvaFornitore")
            TelefFornitore = rst("TelefonoFornitore")
            emailFornitore = rst("PostaElettronica")
            IbanFornitore = rst("IbanFornitore")
            bancFornitore = rst("BancaFornitore")
            CodFornitore = rst("CodiceFornitore")

        End While
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Reads only the two quota values from DatiCentro, keeping the last row's values.
    ''' </summary>
    Public Sub leggi_personal()

        Connessione.Close()
        Dim cmd As OleDbCommand = New OleDbCommand("SELECT * From DatiCentro")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        While rst.Read
            Quota_Ce = rst("QuotaCentro")
            QuoTesAFF = rst("QuotaRessAffigliazione")


        End While

        Connessione.Close()
    End Sub
    ''' <summary>
    ''' Clears every centre variable first, so an empty table leaves them as empty strings.
    ''' PersonCentro is set to "OK" only when a row is read and is not reset here.
    ''' </summary>
    Public Sub leggiCentro()

        Connessione.Close()
        NomeCentro = ""
        Via_Ce = ""
        Citta_Ce = ""
        cap_Ce = ""
        Telefono_Ce = ""
        Quota_Ce = ""
        pativa_Ce = ""
        responsabile_Ce = ""
        telresp_Ce = ""
        email_Ce = ""

        Prov_Ce = ""
        Premio_Ce = ""
        GruppoAffigl = ""
        ImportoAffigl = ""
        IBAN_CE = ""

        CodAddTess = ""
        DescrAddTess = ""
        CodTesAFF = ""
        QuoTesAFF = ""
        DesTesAFF = ""
        IndirURL = ""
        CFPres = ""
        TipoAssoc = ""
        StatoLice = ""
        ContrAttiv = ""
        PercServBar = ""




        Dim cmd As OleDbCommand = New OleDbCommand("SELECT * From DatiCentro")
        Connessione.Open()
        cmd.Connection = Connessione
        rst = cmd.ExecuteReader()
        While rst.Read
            NomeCentro = rst("NomCentro")
            Via_Ce = rst("ViaCentro")
            Citta_Ce = rst("CittaCentro")
            cap_Ce = rst("CapCentro")
            Telefono_Ce = rst("TelefCentro")
            Quota_Ce = rst("QuotaCentro")
            pativa_Ce = rst("PI_CF_Centro")
            responsabile_Ce = rst("RespCentro")
            telresp_Ce = rst("TelRespCentro")
            email_Ce = rst("EmailCentro")
            Prov_Ce = rst("ProCentro")
            Premio_Ce = rst("PremioFedelta")
            GruppoAffigl = rst("GruppoAffigliazione")
            ImportoAffigl = rst("ImportoAffigliazione")
            IBAN_CE = rst("IbanCentro")

            CodAddTess = rst("CodAddTessera")
            ' The two description columns go into DatVers and NumVers, while DescrAddTess and
            ' DesTesAFF get fixed texts after the loop.
            DatVers = rst("DesrizAddTessera")
            CodTesAFF = rst("CodTesseraAffigliazione")
            QuoTesAFF = rst("QuotaRessAffigliazione")
            NumVers = rst("DescrizTessAffigliazione")
            IndirURL = rst("IndirizzoURL")
            CFPres = rst("CodiceFiscalePresidente")
            TipoAssoc = rst("TipoAssociazione")
            StatoLice = rst("StatoLicenza")
            ContrAttiv = rst("ContributoAttivita")
            PercServBar = rst("PercentualeBar")
            PersonCentro = "OK"
        End While
        Connessione.Close()
        ' These fixed descriptions are assigned whether or not any row was read.
        DescrAddTess = "Quota Associativa"
        DesTesAFF = "Tesseramento Affigliazione"
    End Sub

    ''' <summary>
    ''' Uses the separate reader rst1 and the trimmed CODICE. The last matching row wins, and no
    ''' match leaves NotaPre and TipoPre unchanged.
    ''' </summary>
    Public Sub trovadescrizioni()


        Connessione.Close()

        Dim cmd As OleDbCommand = New OleDbCommand("SELECT * From noteprest Where noteprest.CodicePrest=?")
        cmd.Parameters.AddWithValue("@CodicePrest", Trim(CODICE))

        Connessione.Open()
        cmd.Connection = Connessione
        rst1 = cmd.ExecuteReader()
        While rst1.Read

            NotaPre = rst1("Notaprest")
            TipoPre = rst1("Movimento")

        End While
        Connessione.Close()

    End Sub
    Public Sub cercacitta()
        ' kz is reset before the lookups, and a value above 1 after them selects the pick-list
        ' branch.
        kz = 0

        ' If both criteria are set, the postal-code lookup runs first and the city lookup second,
        ' each with its own ParoladiRicerca.
        If capcity <> "" Then
            ParoladiRicerca = capcity
            TrovadatiComune()

        End If
        If city <> "" Then
            ParoladiRicerca = city
            TrovadatiComune()
        End If

        ' With several matches, the list is shown and focused, and the city, postal-code and
        ' province boxes are cleared so the user chooses.
        If kz > 1 Then
            If Azione = "SOCI" Then

                InsNomi.ListBox1.Visible = True
                InsNomi.TextBox4.Text = ""
                InsNomi.TextBox3.Text = ""
                InsNomi.TextBox6.Text = ""
                InsNomi.ListBox1.Focus()
            End If
            If Azione = "PERSONAL" Then
                Personaliz.ListBox1.Visible = True
                Personaliz.TextBox4.Text = ""
                Personaliz.TextBox3.Text = ""
                Personaliz.TextBox5.Text = ""
                Personaliz.ListBox1.Focus()

            End If
            If Azione = "CONTRIBUTI" Then
                Contr_Soci.ListBox1.Visible = True
                Contr_Soci.ListBox1.Focus()

            End If

        Else

            ' With provenienza "nuovo", TESSERAMENTO writes the postal code both here and to
            ' Tesserament below.
            If provenienza = "nuovo" And Azione = "TESSERAMENTO" Then
                InsNomi.TextBox20.Text = capcit
            End If
            If Azione = "TESSERAMENTO" Then
                Tesserament.TextBox14.Text = capcit

            End If

            ' CONTRIBUTI and NONSOCI put "CITY - PROV" in one box and capcity in another. The
            ' other actions use capcit and separate boxes.
            If Azione = "CONTRIBUTI" Then

                Contr_Soci.TextBox4.Text = UCase(nomecitta) & " - " & UCase(provcitta)
                Contr_Soci.TextBox3.Text = capcity
                city = "OK"
                Contr_Soci.TextBox6.Focus()
            ElseIf Azione = "NONSOCI" Then
                GestNSoci.TextBox4.Text = UCase(nomecitta) & " - " & UCase(provcitta)
                GestNSoci.TextBox3.Text = capcity
            Else
                ' CLIENTI, SOCI and NUOVOSOCIO fill the same InsNomi boxes and the same Fornitori
                ' summary.
                If Azione = "CLIENTI" Or Azione = "SOCI" Then
                    InsNomi.TextBox4.Text = UCase(nomecitta)
                    InsNomi.TextBox3.Text = capcit
                    InsNomi.TextBox6.Text = UCase(provcitta)
                    Fornitori.TextBox4.Text = capcit & " - " & UCase(nomecitta) & " - " & UCase(provcitta)
                End If
                If Azione = "NUOVOSOCIO" Then
                    InsNomi.TextBox4.Text = UCase(nomecitta)
                    InsNomi.TextBox3.Text = capcit
                    InsNomi.TextBox6.Text = UCase(provcitta)
                    Fornitori.TextBox4.Text = capcit & " - " & UCase(nomecitta) & " - " & UCase(provcitta)
                End If
                If Azione = "PERSONAL" Then
                    Personaliz.TextBox4.Text = UCase(nomecitta)
                    Personaliz.TextBox3.Text = capcit
                    Personaliz.TextBox5.Text = UCase(provcitta)

                End If
                If Azione = "MODIFICA" Then
                    InsNomi.TextBox4.Text = UCase(nomecitta)
                    InsNomi.TextBox3.Text = capcit
                    InsNomi.TextBox6.Text = UCase(provcitta)

                End If
                If Azione = "COMUNICAZIONI" Then
                    Comun_Soci.TextBox5.Text = UCase(nomecitta) & " - " & UCase(provcitta)
                    Comun_Soci.TextBox4.Text = capcit
                End If
                ' This test uses provenienza, not Azione, so it can run alongside any of the
                ' Azione branches above.
                If provenienza = "FORNITORI" Then Fornitori.TextBox4.Text = capcit & " - " & UCase(nomecitta) & " - " & UCase(provcitta)
            End If
        End If

        ' Both search inputs are cleared, so the next call starts with no criteria.
        capcity = ""
        city = ""
    End Sub


End Module
