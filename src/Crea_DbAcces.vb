' Builds Jet (Access) database files and the tables inside them. CreateDbCentro makes an empty
' .mdb through ADOX, bound late by ProgID and reflection. Each other Sub runs one or two Jet DDL
' statements (CREATE TABLE, and sometimes ALTER TABLE ... ADD COLUMN or a second CREATE) on one of
' the shared connections Connessione, ConnessioneE, ConnessioneS or ConnessioneU. It opens that
' connection just before and closes it just after. The connections are not set up here, so each
' one must already point at the target file when a Sub runs. Every column is VARCHAR or Counter,
' so amounts and dates are stored as text, and each command's reader lands in the shared rst.
Imports System.Data.OleDb
Imports System.IO
Module Crea_DbAcces
    ''' <summary>
    ''' Creates an event archive and its MovimentiEV table in one step: name the file, run
    ''' apreconnessioneE, create the file, then add the table on ConnessioneE.
    ''' </summary>
    Public Sub CreaDbEvento()
        ' Archivio is set before apreconnessioneE and before the path is built, so both see the
        ' new name; for example, evento "Gita" gives "Gita.mdb".
        Archivio = evento & ".mdb"
        apreconnessioneE()
        ' CartelArchiv is joined to the file name with no separator added, so it must already end
        ' in one. The Boolean result is not checked, so InsTabEventi runs either way.
        CreateDbCentro(CartelArchiv & Archivio)
        InsTabEventi()
    End Sub

    ''' <summary>
    ''' Returns True only when the ADOX Create call returns and the file is then on disk. Any
    ''' exception gives False instead of propagating.
    ''' </summary>
    Public Function CreateDbCentro(ByVal FullFileName As String) As Boolean
        Dim oADOX As Object
        Dim Params() As Object
        Try
            ' If the ADOX.Catalog ProgID is not registered, GetTypeFromProgID returns Nothing,
            ' CreateInstance throws, and the Catch returns False.
            oADOX = Activator.CreateInstance(Type.GetTypeFromProgID("ADOX.Catalog"))
            ' Engine Type=5 asks the Jet 4.0 provider for a Jet 4 format file. ADOX Create fails
            ' if a file already exists at that path, which also ends in the Catch.
            Params = New Object() {"Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FullFileName & ";Jet OLEDB:Engine Type=5"}
            ' InvokeMember calls Catalog.Create by name, because oADOX is typed only as Object and
            ' has no compile-time interop reference.
            oADOX.GetType.InvokeMember("Create", Reflection.BindingFlags.InvokeMethod, Nothing, oADOX, Params)
            ' Releases the COM catalog at once rather than waiting for garbage collection, so its
            ' hold on the new file is dropped before callers open it.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(oADOX)
            oADOX = Nothing
            Params = Nothing
            ' The existence check is the success test, so a Create call that returned without
            ' producing a file still yields False.
            If FILE.Exists(FullFileName) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            CreateDbCentro = False
        End Try
    End Function

    'Modulo per crea archivio Evento
    Public Sub aggiungitabDatiCentro()
        Dim rst2 As OleDbCommand
        ' Only PercentualeBar is NOT NULL, so any INSERT into DatiCentro must supply it. Like
        ' every Sub here, there is no error handling, so running it against a file that already
        ' has the table throws to the caller.
        rst2 = New OleDbCommand("CREATE TABLE DatiCentro " & "(" & "NomCentro" & " VARCHAR (40) NULL,ViaCentro  VARCHAR (40) NULL,CittaCentro VARCHAR (40) NULL,CapCentro VARCHAR (5) NULL,ProCentro VARCHAR (5) NULL,TelefCentro VARCHAR (20) NULL,QuotaCentro " & " VARCHAR (10) NULL,PI_CF_Centro VARCHAR (20) NULL,RespCentro VARCHAR (40) NULL, TelRespCentro VARCHAR (20) NULL,EmailCentro VARCHAR (40) NULL,PremioFedelta VARCHAR (20) NULL,GruppoAffigliazione VARCHAR (40) NULL,ImportoAffigliazione VARCHAR (15) NULL,IbanCentro VARCHAR (10) NULL,CodAddTessera VARCHAR (15) NULL,DesrizAddTessera VARCHAR (40) NULL,CodTesseraAffigliazione VARCHAR (10) NULL,QuotaRessAffigliazione VARCHAR (15) NULL,DescrizTessAffigliazione VARCHAR (40) NULL,IndirizzoURL VARCHAR (40) NULL,CodiceFiscalePresidente VARCHAR (20) NULL,TipoAssociazione VARCHAR (40) NULL,StatoLicenza VARCHAR (10) NULL,ContributoAttivita VARCHAR (10) NULL,PercentualeBar VARCHAR (5)NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        ' ExecuteReader is used for DDL; the reader it returns carries no rows and is kept only in
        ' the shared rst.
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub aggiungiTabTitoli()
        Dim rst2 As OleDbCommand
        ' The last four columns (ImportoExtra, AnnoEserc, QuotaAcconto, Maggiorazione) are NOT
        ' NULL, so inserts must fill them.
        rst2 = New OleDbCommand("CREATE TABLE Titoli " & "(" & "CodiceMov" & " VARCHAR (40) NULL,NotaMov VARCHAR (40) NULL,Costo VARCHAR (40) NULL,VoceCostoMov VARCHAR (40) NULL,Automezzo VARCHAR (50) NULL,ObligoTrasporto VARCHAR (50) NULL,ScontoSoci VARCHAR (50) NULL,EtaExtra VARCHAR (50) NULL,ImportoExtra VARCHAR (50) NOT NULL,AnnoEserc VARCHAR (10) NOT NULL,QuotaAcconto VARCHAR (10) NOT NULL,Maggiorazione VARCHAR (10) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()

    End Sub
    Public Sub AggiungiTabVoci()
        Dim rst2 As OleDbCommand
        ' VoceCostoMov is the only column at creation and is NOT NULL.
        rst2 = New OleDbCommand("CREATE TABLE VoceMov " & "(" & "VoceCostoMov" & " VARCHAR (50) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        ' The same command object is reused by swapping CommandText. Adding the Counter afterwards
        ' makes CodiceUnico an AutoNumber placed after VoceCostoMov, with no primary key declared.
        rst2.CommandText = "ALTER TABLE VoceMov ADD COLUMN CodiceUnico Counter"
        rst = rst2.ExecuteReader
        Connessione.Close()

    End Sub
    Public Sub aggiungiTabGruppi()
        Dim rst2 As OleDbCommand
        ' Only DescrizioneGruppo is required; CodiceGruppo may be null.
        rst2 = New OleDbCommand("CREATE TABLE GruppoMov " & "(" & "CodiceGruppo" & " VARCHAR (40) NULL,DescrizioneGruppo VARCHAR (50) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub AggiungiTabNote()
        Dim rst2 As OleDbCommand
        ' Only Movimento is NOT NULL.
        rst2 = New OleDbCommand("CREATE TABLE NotePrest " & "(" & "CodicePrest" & " VARCHAR (40) NULL,Notaprest VARCHAR (50) NULL,VoceCostoPrest VARCHAR (40) NULL,Movimento VARCHAR (50) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub AggiungiTabElencoAssegni()
        Dim rst2 As OleDbCommand
        ' DataRitiro is the only required column; the number range columns NumIni and NumFin are
        ' text, so they compare as strings, not numbers.
        rst2 = New OleDbCommand("CREATE TABLE ElencoBlocc " & "(" & "Contocor" & " VARCHAR (20) NULL,NumIni VARCHAR (20) NULL,NumFin VARCHAR (20) NULL,DataRitiro VARCHAR (20) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub AggiungiTabElencoFattPag()
        Dim rst2 As OleDbCommand
        ' ModPag is the only NOT NULL column.
        rst2 = New OleDbCommand("CREATE TABLE RegPagFattDiv " & "(" & "DaPaga" & " VARCHAR (20) NULL,NumFat VARCHAR (20) NULL,DaFatt VARCHAR (20) NULL,CoForn VARCHAR (20) NULL,ModPag VARCHAR (20) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub AggiungiTabMovimAssegni()
        Dim rst2 As OleDbCommand
        ' Beneficiario and NumeroConto are NOT NULL; the others accept null.
        rst2 = New OleDbCommand("CREATE TABLE MovimentiAssegni " & "(" & "NumeroBloc" & " VARCHAR (40) NULL,NumeroAss VARCHAR (50) NULL,DataEmiss VARCHAR (40) NULL,Beneficiario VARCHAR (50) NOT NULL,ImportoAss VARCHAR (50) NULL,NumeroConto VARCHAR (50) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub creaTabComuniIt()
        Dim rst2 As OleDbCommand
        ' Only Link is NOT NULL; codes such as Istat and Cap are text columns.
        rst2 = New OleDbCommand("CREATE TABLE CittaIt " & "(" & "Istat" & " VARCHAR (40) NULL,Comuni VARCHAR (40) NULL,Provincia VARCHAR (50) NULL,Regione VARCHAR (40) NULL,Prefisso VARCHAR (50) NULL,Cap VARCHAR (40) NULL,CodFisco VARCHAR (50) NULL,Abitanti VARCHAR (40) NULL,Link VARCHAR (50) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub AggiungiTabPrimanota()
        Dim rst2 As OleDbCommand
        ' NumeroMov is an AutoNumber and the primary key, with a constraint of the same name.
        ' Documento is the only other required column.
        rst2 = New OleDbCommand("CREATE TABLE PrimaNota " & "(" & "NumeroMov" & " Counter Constraint NumeroMov PRIMARY KEY,CodiceSocioMov VARCHAR (40) NULL,Movimento VARCHAR (40) NULL,ImportoMov VARCHAR (50) NULL,MotivoMov VARCHAR (50) NULL,DataMov VARCHAR (50) NULL,DocumentoMov VARCHAR (40) NULL,TipoMov VARCHAR (50) NULL,NumeroAssegno VARCHAR (40) NULL,AnnoGestione VARCHAR (40) NULL,CodiceGruppo VARCHAR (40) NULL,Documento VARCHAR (50) NOT NULL,RicevutaStra VARCHAR (10) NULL,Operatore VARCHAR (50) NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub AggiungiTabContoBanca()
        Dim rst2 As OleDbCommand
        ' Only AnnoGestioneCont is NOT NULL.
        rst2 = New OleDbCommand("CREATE TABLE ContoCorrente " & "(" & "DataMovContoC" & " VARCHAR (40) NULL,MovimentoConto VARCHAR (40) NULL,ImpoertMovContoC VARCHAR (50) NULL,Assegno VARCHAR (40) NULL,AnnoGestioneCont VARCHAR (50) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub AggiungiTabScadenzario()
        Dim rst2 As OleDbCommand
        ' ImportoFattura, Pagato, ModoPagamento and AnnoSpesa are NOT NULL, so a row needs all
        ' four.
        rst2 = New OleDbCommand("CREATE TABLE Scadenzario " & "(" & "DataScadenza" & " VARCHAR (40) NULL,NumeroDocumento VARCHAR (40) NULL,DataFattura VARCHAR (40) NULL,NomeFornitore VARCHAR (40) NULL,IvaFatt VARCHAR (40) null,RifFatt VARCHAR (40) NULL,ImportoFattura VARCHAR (50) NOT NULL,NumeroAssegno VARCHAR (40) NULL,Pagato VARCHAR (50) NOT NULL,DataPagamento VARCHAR (40) NULL,ModoPagamento VARCHAR (50) NOT NULL,GruppoSpesa VARCHAR (40) NULL, NotaSpesa VARCHAR (40) NULL, AnnoSpesa VARCHAR (50) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub CreaTabFornitori()
        Dim rst2 As OleDbCommand
        ' Only CodiceFornitore is NOT NULL; NomeFornitore may be null.
        rst2 = New OleDbCommand("CREATE TABLE Fornitori " & "(" & "NomeFornitore" & " VARCHAR (40) NULL,IndirizzoFornitore VARCHAR (40) NULL,CittaFornit VARCHAR (40) NULL,CodFiscFornitore VARCHAR (40) NULL,PartIvaFornitore VARCHAR (40) NULL,TelefonoFornitore VARCHAR (40) NULL, PostaElettronica VARCHAR (40) NULL,IbanFornitore VARCHAR (40) NULL,BancaFornitore VARCHAR (40) NULL, CodiceFornitore VARCHAR (50) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub CreaTabRimborsi()
        Dim rst2 As OleDbCommand
        ' AnnoRimborso, CodiceRimborso and SocioRimborso hold at most 4 characters, and only
        ' SocioRimborso is required.
        rst2 = New OleDbCommand("CREATE TABLE Rimborsi " & "(" & "AnnoRimborso" & " VARCHAR (4) NULL,GiornoRimborso VARCHAR (10) NULL,CodiceRimborso VARCHAR (4) NULL,InportoRimborso VARCHAR (10) NULL,InportoNonRimborso VARCHAR (10) NULL,PeriodoRimborso VARCHAR (40) NULL,PeriodoNonRimborso VARCHAR (40) NULL,SocioRimborso VARCHAR (4) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub CreaTabProtocollo()
        Dim rst2 As OleDbCommand
        ' NumeroP is the AutoNumber primary key; NumeroProt is a separate 10-character text field,
        ' and AnnoProt allows 4 characters.
        rst2 = New OleDbCommand("CREATE TABLE Protocolli " & "(" & "NumeroP" & " Counter Constraint NumeroP PRIMARY KEY,NumeroProt VARCHAR (10) NULL,SituazioneProt VARCHAR (2) NULL,AnnoProt VARCHAR (4) NULL,DataProt VARCHAR (10) NULL,OggettoProt VARCHAR (80) NULL,DestinatarioProt VARCHAR (80) NULL,ModalitaInvioProt VARCHAR (50) NULL,EmailProt VARCHAR (50) NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub CreaTabRicevBolli()
        Dim rst2 As OleDbCommand
        ' Every column is nullable; NumeroRiga allows at most 3 characters.
        rst2 = New OleDbCommand("CREATE TABLE RicevuteBolli " & "(" & "NumeroRic" & " VARCHAR (10) NULL,DataRic VARCHAR (10) NULL,AnnoRic VARCHAR (4) NULL,NotaUtilizzo VARCHAR (50) NULL,NumeroRiga VARCHAR (3) NULL,DataAcquisto VARCHAR (10) NULL,importoAcquisto VARCHAR (10) NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub AggiungiTAbTessereAffig()
        Dim rst2 As OleDbCommand
        ' Numero_Tessere is the only NOT NULL column.
        rst2 = New OleDbCommand("CREATE TABLE TessereAffiliazione " & "(" & "Data_Ritiro" & " VARCHAR (10) NULL,Numero_Blocco VARCHAR (10) NULL,Numero_Inizio VARCHAR (10) NULL,Numero_Fine VARCHAR (10) NULL,Numero_Tessere VARCHAR (10) NOT NULL,Anno_Tessera VARCHAR (10) NULL,Costo_Tessera VARCHAR (10) NULL,CostoTot_Tessera VARCHAR (10) NULL,DataMaggCosto VARCHAR (10) NULL,ImportoMagg VARCHAR (10) NULL,ImportoDetraz VARCHAR (10) NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        ' ImportoPremio is added after creation, so it becomes the last column and accepts null.
        rst2.CommandText = "ALTER TABLE TessereAffiliazione ADD COLUMN ImportoPremio VARCHAR (10)"
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub AggiungiTab_CodRendicCassa()
        ' Closing an OleDbConnection that is already closed does not throw, so this makes sure the
        ' Open below does not fail on a connection left open.
        Connessione.Close()
        Dim rst2 As OleDbCommand
        ' DescrCod allows up to 60 characters and is required; CodiciCas may be null.
        rst2 = New OleDbCommand("CREATE TABLE CodiCassa " & "(" & "CodiCas" & " VARCHAR (10) NULL,DescrCod VARCHAR (60) not NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub
    Public Sub InsTabEventi()
        Dim rst2 As OleDbCommand
        ' Ricevute is the AutoNumber primary key. The table is built on ConnessioneE, which
        ' CreaDbEvento prepares before calling this Sub.
        rst2 = New OleDbCommand("CREATE TABLE MovimentiEV ( Ricevute Counter Constraint  Ricevute PRIMARY KEY, Prenotazione VARCHAR (50) NULL, DataVersamentoEV VARCHAR (50) NULL,CodiceSocioEV VARCHAR (50) NULL,CodiveMovimentoEV VARCHAR (50) NULL,ImportoVersatoEV VARCHAR (50) NULL,MezzoTrasportoEV VARCHAR (50) NULL,NumRegistroPrimanota VARCHAR (50) NULL,NomeNonSocio VARCHAR (50) NULL,TelefonoNonSocio VARCHAR (50) NULL,StatoPrenotazione VARCHAR (50) NULL,NumNonSocio VARCHAR (5) NULL,AccontoVersatoEV VARCHAR (10) NULL,CameraSingola VARCHAR (10) NULL)")
        ConnessioneE.Open()
        rst2.Connection = ConnessioneE
        rst = rst2.ExecuteReader
        ConnessioneE.Close()
    End Sub
    Public Sub AggiungiTabSoci()
        ' Closes first for the same reason as in AggiungiTab_CodRendicCassa, so the Open below
        ' runs on a closed connection.
        ConnessioneS.Close()
        Dim rst2 As OleDbCommand
        ' NumeroInserimento is the AutoNumber primary key; every other column is nullable
        ' 50-character text.
        rst2 = New OleDbCommand("CREATE TABLE Soci " & "(" & "NumeroInserimento" & " Counter Constraint NumeroInserimento PRIMARY KEY,CodiceSocio VARCHAR (50) NULL,NomeSocio VARCHAR (50) NULL,ViaSocio VARCHAR (50) NULL,CapSocio VARCHAR (50) NULL,CittaSocio VARCHAR (50) NULL,TelefonoSocio VARCHAR (50) NULL,ProvinciaSocio VARCHAR (50) NULL,CodFisSocio VARCHAR (50) NULL,EmailSocio VARCHAR (50) NULL,AnnoTessera VARCHAR (50) NULL,DataNascita VARCHAR (50) NULL,Piscina VARCHAR (50) NULL,Palestra VARCHAR (50) NULL,Ballo VARCHAR (50) NULL,DataRinnovo VARCHAR (50) NULL,CittaNascita VARCHAR (50) NULL,ProvinciaNascita VARCHAR (50) NULL,SituazioneAnag VARCHAR (50) NULL,NomeCompagno VARCHAR (50) NULL" & ")")
        ConnessioneS.Open()
        rst2.Connection = ConnessioneS
        rst = rst2.ExecuteReader
        ConnessioneS.Close()
    End Sub
    Public Sub AggiungiTabTessere()
        Dim rst2 As OleDbCommand
        ' Progressivo is the AutoNumber primary key; AttBallo, AttGinnastica, ComuneDive and
        ' NumAffDive are required.
        rst2 = New OleDbCommand("CREATE TABLE Tessere " & "(" & "Progressivo" & " Counter Constraint Progressivo PRIMARY KEY,CodiceTesSocio VARCHAR (40) NULL,DataRinnovoTes VARCHAR (40) NULL,AnnoTessera VARCHAR (50) NULL,TesseraAff VARCHAR (50) NULL,AttPiscina VARCHAR (40) NULL,AttPalestra VARCHAR (50) NULL,AttBallo VARCHAR (50) NOT NULL,AttGinnastica VARCHAR (50) NOT NULL,ComuneDive VARCHAR (50) NOT NULL,NumAffDive VARCHAR (10) NOT NULL" & ")")
        ConnessioneS.Open()
        rst2.Connection = ConnessioneS
        rst = rst2.ExecuteReader
        ' AttBalliGru is appended after creation on the still-open ConnessioneS and accepts null.
        rst2.CommandText = "ALTER TABLE Tessere ADD COLUMN AttBalliGru VARCHAR (50)"
        rst = rst2.ExecuteReader
        ConnessioneS.Close()
    End Sub
    Public Sub aggiungiFregAttivita()
        Dim rst2 As OleDbCommand
        ' Only ImportoCentro is NOT NULL.
        rst2 = New OleDbCommand("CREATE TABLE FregAttivita " & "(" & "TesseraSocio" & " VARCHAR (40) NULL,AttivitaSocio VARCHAR (40) NULL,MeseAttivita VARCHAR (50) NULL,AnnoAttivita VARCHAR (40) NULL,ImportoCentro VARCHAR (50) NOT NULL" & ")")
        ConnessioneS.Open()
        rst2.Connection = ConnessioneS
        rst = rst2.ExecuteReader
        ConnessioneS.Close()
    End Sub
    Public Sub agiungiTabCompleanni()
        Dim rst2 As OleDbCommand
        ' DataStampaLett is the only required column.
        rst2 = New OleDbCommand("CREATE TABLE Compleanni " & "(" & "NumeroSocioCom" & " VARCHAR (40) NULL,AnnoCompleanno VARCHAR (40) NULL,DataStampaLett VARCHAR (40) not NULL" & ")")
        ConnessioneS.Open()
        rst2.Connection = ConnessioneS
        rst = rst2.ExecuteReader
        ConnessioneS.Close()
    End Sub
    Public Sub AgiungiTabComunicazioni()
        Dim rst2 As OleDbCommand
        ' TestoComunic uses 255, the Jet text maximum, and is required; longer text cannot be
        ' stored in it.
        rst2 = New OleDbCommand("CREATE TABLE Comunicazioni " & "(" & "SocioComunic" & " VARCHAR (40) NULL,OggettoComunic VARCHAR (40) NULL,DataComunic VARCHAR (10) NULL,TestoComunic VARCHAR (255) not NULL" & ")")
        ConnessioneS.Open()
        rst2.Connection = ConnessioneS
        rst = rst2.ExecuteReader
        ConnessioneS.Close()
    End Sub
    Public Sub AggiungiTabNonSoci()
        Dim rst2 As OleDbCommand
        ' NumeroNSocio is the only NOT NULL column.
        rst2 = New OleDbCommand("CREATE TABLE NonSoci " & "(" & "NomeNSocio" & " VARCHAR (50) NULL,ViaNSocio VARCHAR (50) NULL,CapNSocio VARCHAR (50) NULL,CittaNSocio VARCHAR (50) NULL,TelefonoNSocio VARCHAR (50) NULL,ProvinciaNSocio VARCHAR (50) NULL,CodFisNSocio VARCHAR (50) NULL,DataNascitaNS VARCHAR (50) NULL, " & " NumeroNSocio VARCHAR (5) NOT NULL" & ")")
        ConnessioneS.Open()
        rst2.Connection = ConnessioneS
        rst = rst2.ExecuteReader
        ' A second table, CentriSoci, is created on the same open connection by swapping
        ' CommandText, so one call builds both tables.
        rst2.CommandText = "CREATE TABLE CentriSoci (NumeroCentro VARCHAR (5) NOT NULL,NomeCentro VARCHAR (50) NULL,ViaCentro VARCHAR (50) NULL,CapCentro VARCHAR (50) NULL,CittaCentro VARCHAR (50) NULL,TelefonoCentro VARCHAR (50) NULL,ProvinciaCentro VARCHAR (50) NULL,CodFisCentro VARCHAR (50) NULL,EmailCentro VARCHAR (50) NULL)"
        rst = rst2.ExecuteReader
        ConnessioneS.Close()
    End Sub
    Public Sub AggiungiTBUtenti()
        ' Dir with vbDirectory returns "" only when nothing matches that path, so the table is
        ' created only when no file or folder named Archivio followed by "utenti" exists in
        ' CartelArchiv.
        If Dir(CartelArchiv & Archivio & "utenti", vbDirectory) = "" Then
            Dim rst2 As OleDbCommand
            ' Segreta is the only NOT NULL column; Flag1 to Flag14 are nullable text.
            rst2 = New OleDbCommand("CREATE TABLE Utenti " & "(" & "NumeroInserimento" & " Counter Constraint NumeroInserimento PRIMARY KEY,Username VARCHAR (50) NULL,Passw VARCHAR (50) NULL,Primo_Avvio VARCHAR (50) NULL,Ruolo VARCHAR (50) NULL,Flag1 VARCHAR (50) NULL,Flag2 VARCHAR (50) NULL,Flag3 VARCHAR (50) NULL,Flag4 VARCHAR (50) NULL,Flag5 VARCHAR (50) NULL,Flag6 VARCHAR (50) NULL,Flag7 VARCHAR (50) NULL,Flag8 VARCHAR (50) NULL,Flag9 VARCHAR (50) NULL,Flag10 VARCHAR (50) NULL,Flag11 VARCHAR (50) NULL,Flag12 VARCHAR (50) NULL,Flag13 VARCHAR (50) NULL,Flag14 VARCHAR (50) NULL,Segreta VARCHAR (50) NOT NULL" & ")")
            ConnessioneU.Open()
            rst2.Connection = ConnessioneU
            rst = rst2.ExecuteReader
            ConnessioneU.Close()
        End If
    End Sub
    Public Sub aggiungiTabContrArretrato()
        ' Closing first lets the Open below succeed even if ConnessioneS was left open.
        ConnessioneS.Close()
        Dim rst2 As OleDbCommand
        ' Progressivo is the AutoNumber primary key, and the four data columns are all NOT NULL.
        rst2 = New OleDbCommand("CREATE TABLE ContrAttiv " & "(" & "Progressivo" & " Counter Constraint Progressivo PRIMARY KEY,CodicAtt VARCHAR (5) NOT NULL,CodicSoc  VARCHAR (5) NOT NULL,ImportContr VARCHAR (10) NOT NULL,AnnoAtt VARCHAR (10) NOT NULL" & ")")
        ConnessioneS.Open()
        rst2.Connection = ConnessioneS
        rst = rst2.ExecuteReader
        ' CostoMagg is appended after creation and accepts null.
        rst2.CommandText = "ALTER TABLE ContrAttiv ADD COLUMN CostoMagg VARCHAR (10)"
        rst = rst2.ExecuteReader
        ConnessioneS.Close()
    End Sub
    Public Sub AggiungiTabAttivita()
        Dim rst2 As OleDbCommand
        ' Every column except the key is NOT NULL, including all eight CostoAttiv and eight
        ' ContrCentro columns, so an INSERT must supply every one of them.
        rst2 = New OleDbCommand("CREATE TABLE Attivita " & "(" & "Progressivo" & " Counter Constraint Progressivo PRIMARY KEY,AnnoAttiv VARCHAR (40) NOT NULL,CodiceAttiv VARCHAR (5) NOT NULL,DescrizAttiv VARCHAR (40) NOT NULL,NomeIstrutt VARCHAR (50) NOT NULL,ResidIstrutt VARCHAR (40) NOT NULL,CittaIstrutt VARCHAR (40) NOT NULL,CodFiscIstrutt VARCHAR (20) NOT NULL,CodIVAIstrutt VARCHAR (20) NOT NULL,IBANIstrutt VARCHAR (30) NOT NULL, CostoAttiv1 VARCHAR (10) NOT NULL, CostoAttiv2 VARCHAR (10) NOT NULL, CostoAttiv3 VARCHAR (10) NOT NULL, CostoAttiv4 VARCHAR (10) NOT NULL, CostoAttiv5 VARCHAR (10) NOT NULL, CostoAttiv6 VARCHAR (10) NOT NULL, CostoAttiv7 VARCHAR (10) NOT NULL, CostoAttiv8 VARCHAR (10) NOT NULL, ContrCentro1 VARCHAR (10) NOT NULL, ContrCentro2 VARCHAR (10) NOT NULL, ContrCentro3 VARCHAR (10) NOT NULL, ContrCentro4 VARCHAR (10) NOT NULL, ContrCentro5 VARCHAR (10) NOT NULL, ContrCentro6 VARCHAR (10) NOT NULL, ContrCentro7 VARCHAR (10) NOT NULL, ContrCentro8 VARCHAR (10) NOT NULL" & ")")
        ConnessioneS.Open()
        rst2.Connection = ConnessioneS
        rst = rst2.ExecuteReader
        ConnessioneS.Close()
    End Sub
    Public Sub AggiungiCreditoSoci()
        Dim rst2 As OleDbCommand
        ' Only SocioCredito is NOT NULL. This table goes on Connessione, not ConnessioneS.
        rst2 = New OleDbCommand("CREATE TABLE CreditoSoci " & "(" & "AnnoCredito" & " VARCHAR (4) NULL,CodiceCredito VARCHAR (15) NULL,InportoCredito VARCHAR (15) NULL,DataRimbCredito VARCHAR (15) NULL,DataCreaCredito VARCHAR (15) NULL,SocioCredito VARCHAR (4) NOT NULL" & ")")
        Connessione.Open()
        rst2.Connection = Connessione
        rst = rst2.ExecuteReader
        Connessione.Close()
    End Sub

    Public Sub CreaDbPrimNotaArch()
        ' Any error from here to the end, including one raised by the table Subs, jumps to L0 and
        ' ends the Sub silently.
        On Error GoTo L0
        ' The year comes straight from the form's text box, with no check.
        AnnoR = TrasfPrimNota.TextBox1.Text
        ' The text is placed verbatim in the file name; for example, "ABC" gives
        ' "ArchivioConteggiABC.mdb".
        Archivio = "ArchivioConteggi" & AnnoR & ".mdb"
        ' The file is created only if nothing by that name exists yet.
        If Dir(CartelArchiv & Archivio, vbDirectory) = "" Then
            ' provenienza is set only when this call creates the file; it keeps its earlier value
            ' otherwise.
            provenienza = "creazione"
            CreateDbCentro(CartelArchiv & Archivio)
        End If
        Archivio = "ArchivioConteggi" & AnnoR & ".mdb"
        ' apreconnessioneP runs after Archivio is set, so it sees the archive name for the chosen
        ' year.
        apreconnessioneP()
        ' Both archive tables are added even when the file already existed. If a table is already
        ' there, the error jumps to L0 and AggiungiTabContoBancaArch is skipped.
        AggiungiTabPrimNotaArch()
        AggiungiTabContoBancaArch()
        Exit Sub
' The label is the error exit, so an error and a normal return both end the Sub with no message or
' status.
L0:
    End Sub

End Module
