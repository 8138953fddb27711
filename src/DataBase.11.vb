' Keeps the module's shared variables in step with an OleDb database. Each write routine closes
' the shared Connessione, builds a positional-parameter SQL command from module-level variables,
' opens the connection, runs the command and closes it again. Reads go the other way: they copy
' scadenzario columns back into those same variables, so callers set the search variables before
' CercaFatture and read the results afterwards. contafatture also fills controls on the
' Scadenzario form with unpaid totals per year, and scrivi_primanota chooses between
' ScriviPrimaNota and ModificaPrimaNota from Azione and provenienza. Two routines create archive
' tables on the separate ConnessioneP connection.
Imports System.Data.OleDb
Imports System.DirectoryServices
Imports System.Drawing.Point

Partial Module DataBase

    ''' <summary>
    ''' Turns any value into the text bound to a parameter. Nothing and DBNull both become an empty
    ''' string and anything else goes through CStr, so every column below is written as text and a
    ''' missing value is stored as "" rather than as NULL.
    ''' </summary>
    Private Function TestoSql(ByVal valore As Object) As String
        If valore Is Nothing OrElse IsDBNull(valore) Then Return ""
        Return CStr(valore)
    End Function

    ''' <summary>
    ''' Rewrites MovimentiAssegni rows. OleDb matches the ? markers by position, not by the @ names,
    ''' so the seventh parameter, NumAss, is the WHERE key, while NumeAss is the new value written
    ''' to NumeroAss. Every row whose NumeroAss equals NumAss is changed.
    ''' </summary>
    Public Sub ModificaMovAssegni()
        ' Closing first lets the Open below succeed even if an earlier routine left the shared
        ' connection open. Close on an already closed connection does nothing.
        Connessione.Close()
        Dim cmd As New System.Data.OleDb.OleDbCommand("UPDATE MovimentiAssegni SET MovimentiAssegni.NumeroBloc= ?,MovimentiAssegni.NumeroAss=?, MovimentiAssegni.DataEmiss=?,MovimentiAssegni.Beneficiario=?, MovimentiAssegni.ImportoAss=?,MovimentiAssegni.NumeroConto=? WHERE MovimentiAssegni.NumeroAss=?")
        cmd.Parameters.AddWithValue("@NumeroBloc", TestoSql(NumBloc))
        cmd.Parameters.AddWithValue("@NumeroAss", TestoSql(NumeAss))
        cmd.Parameters.AddWithValue("@DataEmiss", TestoSql(DEmis))
        cmd.Parameters.AddWithValue("@Beneficiario", TestoSql(Benef))
        cmd.Parameters.AddWithValue("@ImportoAss", TestoSql(ImpAss))
        cmd.Parameters.AddWithValue("@NumeroConto", TestoSql(NCCorr))
        cmd.Parameters.AddWithValue("@NumAss", TestoSql(NumAss))
        Connessione.Open()
        cmd.Connection = Connessione
        cmd.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Dispatches on Azione and provenienza, testing each case independently. For Azione
    ''' "CONTRIBUTI", provenienza "NUOVO" runs only ScriviPrimaNota and "MODIFICA" runs only
    ''' ModificaPrimaNota. Any other provenienza runs neither, yet the Contr_Soci checkbox below is
    ''' still ticked.
    ''' </summary>
    Public Sub scrivi_primanota()
        Dim kl As Boolean
        kl = (Azione = "CONTRIBUTI") And (provenienza = "NUOVO")
        If kl = True Then
            ScriviPrimaNota()
        End If
        kl = (Azione = "CONTRIBUTI") And (provenienza = "MODIFICA")
        If kl = True Then
            ModificaPrimaNota()
        End If
        ' PRIMANOTA, TESSERAMENTO and FATTURE each write a new entry, while MODIFICA edits one.
        kl = (Azione = "PRIMANOTA")
        If kl = True Then
            ScriviPrimaNota()
        End If
        kl = (Azione = "MODIFICA")
        If kl = True Then
            ModificaPrimaNota()
        End If
        kl = (Azione = "TESSERAMENTO")
        If kl = True Then
            ScriviPrimaNota()
        End If
        kl = (Azione = "FATTURE")
        If kl = True Then
            ScriviPrimaNota()
        End If
        ' These checkboxes are set after any database call above, whichever branch ran.
        kl = (Azione = "CONTRIBUTI")
        If kl = True Then
            Contr_Soci.CheckBox1.Checked = True
        End If
        kl = (Azione = "PRIMANOTA") Or (Azione = "MODIFICA")
        If kl = True Then
            PrimNot.CheckBox1.Checked = True

        End If

    End Sub
    ''' <summary>
    ''' Updates Protocolli rows keyed by NProt. Because NProt is bound both as the new NumeroProt
    ''' and as the WHERE key, this routine changes a protocol's other fields but never its number.
    ''' </summary>
    Public Sub modificaprotocollo()
        Connessione.Close()
        Dim cmd As New System.Data.OleDb.OleDbCommand("UPDATE Protocolli SET Protocolli.NumeroProt= ?,Protocolli.AnnoProt=?, Protocolli.SituazioneProt=?,Protocolli.DataProt=?, Protocolli.OggettoProt=?,Protocolli.DestinatarioProt=?, Protocolli.ModalitaInvioProt=?,Protocolli.EmailProt=? WHERE Protocolli.NumeroProt=?")
        cmd.Parameters.AddWithValue("@NumeroProt", TestoSql(NProt))
        cmd.Parameters.AddWithValue("@AnnoProt", TestoSql(AProt))
        cmd.Parameters.AddWithValue("@SituazioneProt", TestoSql(SProt))
        cmd.Parameters.AddWithValue("@DataProt", TestoSql(DProt))
        cmd.Parameters.AddWithValue("@OggettoProt", TestoSql(OProt))
        cmd.Parameters.AddWithValue("@DestinatarioProt", TestoSql(DeProt))
        cmd.Parameters.AddWithValue("@ModalitaInvioProt", TestoSql(MIProt))
        cmd.Parameters.AddWithValue("@EmailProt", TestoSql(EProt))
        cmd.Parameters.AddWithValue("@NProt", TestoSql(NProt))
        Connessione.Open()
        cmd.Connection = Connessione
        cmd.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Loads the scadenzario row matching Documento and AnnoGestSpesa into the shared variables.
    ''' Each row read overwrites the same variables, so with several matches the last one wins. With
    ''' no match, the variables keep their old values and fe is not touched.
    ''' </summary>
    Public Sub CercaFatture()
        Connessione.Close()
        Dim cmd1 As New System.Data.OleDb.OleDbCommand("SELECT * From scadenzario Where scadenzario.NumeroDocumento=? And scadenzario.AnnoSpesa=?")
        cmd1.Parameters.AddWithValue("@NumeroDocumento", TestoSql(Documento))
        cmd1.Parameters.AddWithValue("@AnnoSpesa", TestoSql(AnnoGestSpesa))
        Connessione.Open()
        cmd1.Connection = Connessione
        rst1 = cmd1.ExecuteReader
        While rst1.Read = True
            ' CDate throws if DataScadenza is DBNull or not a valid date. The other columns are
            ' assigned unconverted, so they may hold DBNull.
            Scadenza = CDate(rst1("DataScadenza"))
            Documento = rst1("NumeroDocumento")
            DataDocumento = rst1("Datafattura")
            NomFornitor = rst1("NomeFornitore")
            importo = rst1("ImportoFattura")
            IFatt = rst1("IvaFatt")
            RFatt = rst1("RifFatt")
            AssegnoPag = rst1("NumeroAssegno")
            Paga = rst1("Pagato")
            DataPagamento = rst1("DataPagamento")
            Modalita = rst1("ModoPagamento")
            CodiceGruppo = rst1("GruppoSpesa")
            CodiceSpesa = rst1("NotaSpesa")
            AnnoGestSpesa = rst1("AnnoSpesa")
            ' Set to "SI" once at least one row has matched.
            fe = "SI"
        End While
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Sums unpaid invoice amounts for d.Year and the four years before it, and lists them on
    ''' Scadenzario.ListBox1 as "year - total". It also shows the count of all scadenzario rows,
    ''' paid or not, in TextBox5.
    ''' </summary>
    Public Sub contafatture()
        Connessione.Close()
        Scadenzario.ListBox1.Items.Clear()
        ' Only slots 1 to 5 of V and TotF are filled and shown. Slot X holds year d.Year-5+X, so
        ' slot 1 is d.Year-4 and slot 5 is d.Year.
        Dim V(10), TotF(10), VvE(10), KKK(10), XXX(10), MIN As Object
        MIN = 0
        importo = 0
        For X As Integer = 1 To 10
            TotF(X) = 0
            V(X) = ""

        Next X
        ' Here fe counts rows; it is the same shared variable that CercaFatture sets to "SI".
        fe = 0
        Connessione.Close()
        Dim cmd8 As New System.Data.OleDb.OleDbCommand("SELECT * From scadenzario")
        Connessione.Open()
        cmd8.Connection = Connessione
        rst1 = cmd8.ExecuteReader
        While rst1.Read = True
            Documento = rst1("NumeroDocumento")
            Paga = rst1("Pagato")
            AnnoGestSpesa = rst1("AnnoSpesa")
            importo = rst1("ImportoFattura")
            fe = fe + 1

            ' Dots become commas before the amount is added to a total, so a stored "12.50" is
            ' summed as "12,50". The string is then converted to a number by the current culture's
            ' rules.
            importo = Replace(importo, ".", ",")

            ' The five year boundaries are recomputed from d.Year for every row read.
            Dim _5 As Object
            _5 = d.Year - 4
            Dim _4 As Object
            _4 = d.Year - 3
            Dim _3 As Object
            _3 = d.Year - 2
            Dim _2 As Object
            _2 = d.Year - 1
            Dim _1 As Object
            _1 = d.Year
            V(1) = _5
            V(2) = _4
            V(3) = _3
            V(4) = _2
            V(5) = _1

            ' Only rows whose Pagato is exactly "0" are counted. For example, with AnnoSpesa equal
            ' to d.Year-2, MIN becomes 3 and the amount goes to TotF(3). A year outside the
            ' five-year window leaves MIN at 0, so the row is skipped.
            If Paga = "0" Then
                MIN = 0
                If Val(AnnoGestSpesa) = _5 Then MIN = 1
                If Val(AnnoGestSpesa) = _4 Then MIN = 2
                If Val(AnnoGestSpesa) = _3 Then MIN = 3
                If Val(AnnoGestSpesa) = _2 Then MIN = 4
                If Val(AnnoGestSpesa) = _1 Then MIN = 5
                If MIN > 0 Then TotF(MIN) = TotF(MIN) + importo
            End If

        End While
        Connessione.Close()
        ' The format adds thousand separators and two decimals, e.g. 1234.5 becomes 1,234.50, with
        ' separator characters taken from the culture.
        For X = 1 To 5
            TotF(X) = Format(TotF(X), "##,##0.00")
            KKK(X) = V(X) & " - " & TotF(X)
            Scadenzario.ListBox1.Items.Add(KKK(X))
        Next
        Scadenzario.FattInsol.Visible = True
        Scadenzario.TextBox5.Text = fe

    End Sub

    ''' <summary>
    ''' Adds one scadenzario row from the shared variables, taking the supplier name from
    ''' NomFornitore. The fourteen parameters follow the column list exactly, because OleDb binds by
    ''' position.
    ''' </summary>
    Public Sub ScriviScadensario()
        Connessione.Close()
        Dim cmd As New System.Data.OleDb.OleDbCommand("INSERT INTO scadenzario (DataScadenza , NumeroDocumento, Datafattura, NomeFornitore, ImportoFattura,IvaFatt,RifFatt,  NumeroAssegno, Pagato, DataPagamento, ModoPagamento, GruppoSpesa, NotaSpesa,AnnoSpesa ) VALUES (?, ?, ?, ?, ?, ?,?,?, ?, ?, ?, ?, ?, ?);")
        cmd.Parameters.AddWithValue("@DataScadenza", TestoSql(Scadenza))
        cmd.Parameters.AddWithValue("@NumeroDocumento", TestoSql(Documento))
        cmd.Parameters.AddWithValue("@Datafattura", TestoSql(DataDocumento))
        cmd.Parameters.AddWithValue("@NomeFornitore", TestoSql(NomFornitore))
        cmd.Parameters.AddWithValue("@ImportoFattura", TestoSql(importo))
        cmd.Parameters.AddWithValue("@IvaFatt", TestoSql(IFatt))
        cmd.Parameters.AddWithValue("@RifFatt", TestoSql(RFatt))
        cmd.Parameters.AddWithValue("@NumeroAssegno", TestoSql(AssegnoPag))
        cmd.Parameters.AddWithValue("@Pagato", TestoSql(Paga))
        cmd.Parameters.AddWithValue("@DataPagamento", TestoSql(DataPagamento))
        cmd.Parameters.AddWithValue("@ModoPagamento", TestoSql(Modalita))
        cmd.Parameters.AddWithValue("@GruppoSpesa", TestoSql(CodiceGruppo))
        cmd.Parameters.AddWithValue("@NotaSpesa", TestoSql(CodiceSpesa))
        cmd.Parameters.AddWithValue("@AnnoSpesa", TestoSql(AnnoGestSpesa))
        Connessione.Open()
        cmd.Connection = Connessione
        cmd.ExecuteNonQuery()
        Connessione.Close()

    End Sub
    ''' <summary>
    ''' Rewrites the scadenzario row found by its old number and invoice date, held in Documentom
    ''' and DataDocumentom, so the document number or date can be changed. The new values come from
    ''' the same variables ScriviScadensario uses.
    ''' </summary>
    Public Sub ModificaScadensario()
        Connessione.Close()
        Dim cmd As New System.Data.OleDb.OleDbCommand("UPDATE scadenzario SET scadenzario.DataScadenza= ?, scadenzario.NumeroDocumento=?, scadenzario.Datafattura=?, scadenzario.NomeFornitore=?, scadenzario.ImportoFattura=?, scadenzario.IvaFatt=?, scadenzario.RifFatt=?, scadenzario.NumeroAssegno=?, scadenzario.Pagato=?, scadenzario.DataPagamento=?, scadenzario.ModoPagamento=?, scadenzario.GruppoSpesa=?, scadenzario.NotaSpesa=?, scadenzario.AnnoSpesa=? WHERE scadenzario.NumeroDocumento= ? and scadenzario.Datafattura= ?")
        cmd.Parameters.AddWithValue("@DataScadenza", TestoSql(Scadenza))
        cmd.Parameters.AddWithValue("@NumeroDocumento", TestoSql(Documento))
        cmd.Parameters.AddWithValue("@Datafattura", TestoSql(DataDocumento))
        cmd.Parameters.AddWithValue("@NomeFornitore", TestoSql(NomFornitore))
        cmd.Parameters.AddWithValue("@ImportoFattura", TestoSql(importo))
        cmd.Parameters.AddWithValue("@IvaFatt", TestoSql(IFatt))
        cmd.Parameters.AddWithValue("@RifFatt", TestoSql(RFatt))
        cmd.Parameters.AddWithValue("@NumeroAssegno", TestoSql(AssegnoPag))
        cmd.Parameters.AddWithValue("@Pagato", TestoSql(Paga))
        cmd.Parameters.AddWithValue("@DataPagamento", TestoSql(DataPagamento))
        cmd.Parameters.AddWithValue("@ModoPagamento", TestoSql(Modalita))
        cmd.Parameters.AddWithValue("@GruppoSpesa", TestoSql(CodiceGruppo))
        cmd.Parameters.AddWithValue("@NotaSpesa", TestoSql(CodiceSpesa))
        cmd.Parameters.AddWithValue("@AnnoSpesa", TestoSql(AnnoGestSpesa))
        cmd.Parameters.AddWithValue("@Documentom", TestoSql(Documentom))
        cmd.Parameters.AddWithValue("@DataDocumentom", TestoSql(DataDocumentom))
        Connessione.Open()
        cmd.Connection = Connessione
        cmd.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Like ModificaScadensario, but IvaFatt and RifFatt come before ImportoFattura to follow this
    ''' SET order. The supplier name comes from NomFornitor, the variable CercaFatture fills.
    ''' Documento and DataDocumento serve as both new values and key, so the row keeps its number
    ''' and date.
    ''' </summary>
    Public Sub InserisciPagamentoFatture()
        Connessione.Close()
        Dim cmd2 As New System.Data.OleDb.OleDbCommand("UPDATE scadenzario SET scadenzario.DataScadenza= ? , scadenzario.NumeroDocumento=?, scadenzario.Datafattura=?, scadenzario.NomeFornitore=?, scadenzario.IvaFatt=?, scadenzario.RifFatt=?, scadenzario.ImportoFattura=?, scadenzario.NumeroAssegno=?, scadenzario.Pagato=?, scadenzario.DataPagamento=?, scadenzario.ModoPagamento=?, scadenzario.GruppoSpesa=?, scadenzario.NotaSpesa=?, scadenzario.AnnoSpesa=? WHERE scadenzario.NumeroDocumento= ? and scadenzario.Datafattura= ?")
        cmd2.Parameters.AddWithValue("@DataScadenza", TestoSql(Scadenza))
        cmd2.Parameters.AddWithValue("@NumeroDocumento", TestoSql(Documento))
        cmd2.Parameters.AddWithValue("@Datafattura", TestoSql(DataDocumento))
        cmd2.Parameters.AddWithValue("@NomeFornitore", TestoSql(NomFornitor))
        cmd2.Parameters.AddWithValue("@IvaFatt", TestoSql(IFatt))
        cmd2.Parameters.AddWithValue("@RifFatt", TestoSql(RFatt))
        cmd2.Parameters.AddWithValue("@ImportoFattura", TestoSql(importo))
        cmd2.Parameters.AddWithValue("@NumeroAssegno", TestoSql(AssegnoPag))
        cmd2.Parameters.AddWithValue("@Pagato", TestoSql(Paga))
        cmd2.Parameters.AddWithValue("@DataPagamento", TestoSql(DataPagamento))
        cmd2.Parameters.AddWithValue("@ModoPagamento", TestoSql(Modalita))
        cmd2.Parameters.AddWithValue("@GruppoSpesa", TestoSql(CodiceGruppo))
        cmd2.Parameters.AddWithValue("@NotaSpesa", TestoSql(CodiceSpesa))
        cmd2.Parameters.AddWithValue("@AnnoSpesa", TestoSql(AnnoGestSpesa))
        cmd2.Parameters.AddWithValue("@DocumentoWhere", TestoSql(Documento))
        cmd2.Parameters.AddWithValue("@DatafatturaWhere", TestoSql(DataDocumento))
        Connessione.Open()
        cmd2.Connection = Connessione
        cmd2.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' With On Error GoTo L0 placed just before L0, any runtime error jumps back to L0. That closes
    ''' the connection and attempts the whole insert again.
    ''' </summary>
    Public Sub ScriviElencoFattureDiverse()
        On Error GoTo L0
L0:
        Connessione.Close()
        Dim cmd As New System.Data.OleDb.OleDbCommand("INSERT INTO RegPagFattDiv (dapaga,numfat,dafatt,CoForn, modpag) values (? , ? , ? , ? , ?);")
        cmd.Parameters.AddWithValue("@dapaga", TestoSql(DPF))
        cmd.Parameters.AddWithValue("@numfat", TestoSql(NFP))
        cmd.Parameters.AddWithValue("@dafatt", TestoSql(DFT))
        cmd.Parameters.AddWithValue("@CoForn", TestoSql(CDF))
        cmd.Parameters.AddWithValue("@modpag", TestoSql(MPF))
        Connessione.Open()
        cmd.Connection = Connessione
        cmd.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Updates RegPagFattDiv rows whose numfat equals NFP. Since NFP is also the new numfat, the
    ''' invoice number itself is not changed here.
    ''' </summary>
    Public Sub ModificaElencoFattureDiverse()
        Connessione.Close()
        Dim cmd As New System.Data.OleDb.OleDbCommand("UPDATE RegPagFattDiv SET RegPagFattDiv.dapaga= ?,RegPagFattDiv.numfat=?, RegPagFattDiv.dafatt=?, RegPagFattDiv.Coforn=?, RegPagFattDiv.modpag=? WHERE RegPagFattDiv.numfat=?")
        cmd.Parameters.AddWithValue("@dapaga", TestoSql(DPF))
        cmd.Parameters.AddWithValue("@numfat", TestoSql(NFP))
        cmd.Parameters.AddWithValue("@dafatt", TestoSql(DFT))
        cmd.Parameters.AddWithValue("@Coforn", TestoSql(CDF))
        cmd.Parameters.AddWithValue("@modpag", TestoSql(MPF))
        cmd.Parameters.AddWithValue("@numfatWhere", TestoSql(NFP))
        Connessione.Open()
        cmd.Connection = Connessione
        cmd.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' The WHERE clause matches the previous supplier name, NomeVeccForn, together with
    ''' CodFornitore. A supplier can therefore be renamed, but its code, written back from the same
    ''' CodFornitore, stays fixed.
    ''' </summary>
    Public Sub ModificaFornitore()
        Connessione.Close()
        Dim cmd As New System.Data.OleDb.OleDbCommand("UPDATE Fornitori SET Fornitori.NomeFornitore= ?, Fornitori.IndirizzoFornitore=?, Fornitori.CittaFornit=?, Fornitori.CodFiscFornitore=?, Fornitori.PartIvaFornitore=?, Fornitori.TelefonoFornitore=?, Fornitori.PostaElettronica=?, Fornitori.IbanFornitore=?, Fornitori.BancaFornitore=?, Fornitori.CodiceFornitore=? WHERE Fornitori.NomeFornitore= ? and Fornitori.CodiceFornitore=?")
        cmd.Parameters.AddWithValue("@NomeFornitore", TestoSql(NomFornitore))
        cmd.Parameters.AddWithValue("@IndirizzoFornitore", TestoSql(IndiFornitore))
        cmd.Parameters.AddWithValue("@CittaFornit", TestoSql(CittaFornitore))
        cmd.Parameters.AddWithValue("@CodFiscFornitore", TestoSql(CFiscFornitore))
        cmd.Parameters.AddWithValue("@PartIvaFornitore", TestoSql(PIvaFornitore))
        cmd.Parameters.AddWithValue("@TelefonoFornitore", TestoSql(TelefFornitore))
        cmd.Parameters.AddWithValue("@PostaElettronica", TestoSql(emailFornitore))
        cmd.Parameters.AddWithValue("@IbanFornitore", TestoSql(IbanFornitore))
        cmd.Parameters.AddWithValue("@BancaFornitore", TestoSql(bancFornitore))
        cmd.Parameters.AddWithValue("@CodiceFornitore", TestoSql(CodFornitore))
        cmd.Parameters.AddWithValue("@NomeVeccForn", TestoSql(NomeVeccForn))
        cmd.Parameters.AddWithValue("@CodiceFornitoreWhere", TestoSql(CodFornitore))
        Connessione.Open()
        cmd.Connection = Connessione
        cmd.ExecuteNonQuery()
        Connessione.Close()
    End Sub

    ''' <summary>
    ''' Builds the PrimaNota table on ConnessioneP, not Connessione. NumeroMov is an
    ''' auto-incrementing Counter and the primary key. All other columns are text, amounts and dates
    ''' included, and only Documento must be filled. If the table already exists, ExecuteNonQuery
    ''' throws.
    ''' </summary>
    Public Sub AggiungiTabPrimNotaArch()
        ConnessioneP.Close()
        Dim cmd As New System.Data.OleDb.OleDbCommand("CREATE TABLE PrimaNota (NumeroMov Counter Constraint NumeroMov PRIMARY KEY,CodiceSocioMov VARCHAR (40) NULL,Movimento VARCHAR (40) NULL,ImportoMov VARCHAR (50) NULL,MotivoMov VARCHAR (100) NULL,DataMov VARCHAR (50) NULL,DocumentoMov VARCHAR (40) NULL,TipoMov VARCHAR (100) NULL,NumeroAssegno VARCHAR (40) NULL,AnnoGestione VARCHAR (40) NULL,CodiceGruppo VARCHAR (40) NULL,Documento VARCHAR (50) NOT NULL,RicevutaStra VARCHAR (15) NULL,Operatore VARCHAR (100) NULL)")
        ConnessioneP.Open()
        cmd.Connection = ConnessioneP
        cmd.ExecuteNonQuery()
        ConnessioneP.Close()
    End Sub
    ''' <summary>
    ''' Creates ContoCorrente on ConnessioneP with text columns only and no key, so duplicate rows
    ''' are accepted. AnnoGestioneCont is the only column that may not be null. Like the PrimaNota
    ''' routine, it throws if the table is already there.
    ''' </summary>
    Public Sub AggiungiTabContoBancaArch()
        ConnessioneP.Close()
        Dim cmd As New System.Data.OleDb.OleDbCommand("CREATE TABLE ContoCorrente (DataMovContoC VARCHAR (40) NULL,MovimentoConto VARCHAR (40) NULL,ImpoertMovContoC VARCHAR (50) NULL,Assegno VARCHAR (40) NULL,AnnoGestioneCont VARCHAR (50) NOT NULL)")
        ConnessioneP.Open()
        cmd.Connection = ConnessioneP
        cmd.ExecuteNonQuery()
        ConnessioneP.Close()
    End Sub

End Module
