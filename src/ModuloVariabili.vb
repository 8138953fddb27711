''' <summary>
''' Holds the program's shared state as public module fields. These cover start-up paths, OLE DB
''' connections and readers, working strings for records, counters, and large arrays for totals and
''' print lines. The module has no procedures of its own. Fields with initializers get their values
''' once, in declaration order, when the module is first touched: indirizzo is read first, then
''' split into indirizzo1, then percorso is built from that split. All other fields start at their
''' type's default (Nothing, 0 or Date.MinValue) and keep whatever value was last assigned, so every
''' caller sees what another caller left.
''' </summary>
Module ModuloVariabili
    ''' <summary>
    ''' GetWindowTextA copies a window title as ANSI text into the buffer passed as lpString,
    ''' writing at most cch characters including the terminator, and returns the number copied. The
    ''' buffer must already be at least cch characters long. All three declarations are Private, so
    ''' only code inside this module can call them.
    ''' </summary>
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hwnd As Long, ByVal lpString As String, ByVal cch As Long) As Long
    Private Declare Function GetActiveWindow Lib "user32" () As Long
    ''' <summary>
    ''' ShellExecuteA returns a value greater than 32 when the operation starts and 32 or less on
    ''' failure.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Long, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long

    ''' <summary>
    ''' Declared without As, this field has type Object and is late-bound, so it accepts any value;
    ''' the same holds for every untyped name below.
    ''' </summary>
    Public ctl
    Public Archivio As String = ""
    ''' <summary>
    ''' Read once when the module initializes; later changes to the process's current directory do
    ''' not update it or the two fields derived from it.
    ''' </summary>
    Public indirizzo As String = My.Computer.FileSystem.CurrentDirectory
    ''' <summary>
    ''' Splitting on both separators makes Windows and Unix-style paths give the same parts. Any
    ''' exception thrown by these initializers surfaces as a TypeInitializationException the first
    ''' time any member of the module is used.
    ''' </summary>
    Public indirizzo1() As String = indirizzo.Split("\"c, "/"c)
    ''' <summary>
    ''' percorso keeps only the drive and the first folder of the start directory. For example,
    ''' "C:\Programmi\Gestione\bin" splits into "C:", "Programmi", "Gestione", "bin" and gives
    ''' "C:\Programmi". Started from "C:\", the split gives "C:" and "", so percorso becomes "C:\".
    ''' Under Mono "/" separates too: "/elsavo/bin" gives "\elsavo", which MONO_IOMAP maps to "/elsavo".
    ''' </summary>
    Public percorso As String = indirizzo1(0) & "\" & indirizzo1(1)
    ''' <summary>
    ''' In a VB.NET declaration list the As clause applies to every name before it, so rst and rst1
    ''' are both readers. While a reader is open, its OleDbConnection is busy serving it and can
    ''' only be closed, so the reader must be closed before the same connection runs another
    ''' command.
    ''' </summary>
    Public rst, rst1 As System.Data.OleDb.OleDbDataReader
    ''' <summary>
    ''' The single As String covers Cartella and CartellaOrig too; every comma list below that ends
    ''' in one As clause gives that type to all its names.
    ''' </summary>
    Public Cartella, CartellaOrig, CartelStampe As String
    Public cartelloghi, CartelName As String
    ''' <summary>
    ''' Starts as Nothing; it must be assigned and opened before any command uses it, as must the
    ''' four connections declared further down.
    ''' </summary>
    Public Connessione As System.Data.OleDb.OleDbConnection
    Public stringaconn As String
    Private Cmd3 As System.Data.OleDb.OleDbCommand
    Private Da3 As System.Data.OleDb.OleDbDataAdapter
    Private Ds3 As DataSet
    Private Bs3 As System.Windows.Forms.BindingSource
    Private Cb3 As System.Data.OleDb.OleDbCommandBuilder
    ''' <summary>
    ''' Now is captured once, when the module initializes, and does not advance. dd keeps only its
    ''' date part with the time at midnight: a start at 14:35 gives dd at 00:00 of the same day, and
    ''' a run that passes midnight keeps the earlier day.
    ''' </summary>
    Public d As Date = Now
    Public dd As Date = d.Date
    ''' <summary>
    ''' No As clause, so both are Object.
    ''' </summary>
    Public ArchDaLeg, PercFile
    Public MioDato As String
    Public elem
    Public NumElem As Integer
    Public cartellafile As String
    Public AnnGest As String
    Public Notific As String
    Public TesseraAff As String
    Public CartelVerb As String
    Public CartelBil As String
    Public CartellaDati As String
    Public ConnessioneE As System.Data.OleDb.OleDbConnection
    Public ConnessioneS As System.Data.OleDb.OleDbConnection
    Public ConnessioneU As System.Data.OleDb.OleDbConnection
    Public ConnessioneP As System.Data.OleDb.OleDbConnection
    Public CartelArchiv As String
    Public Indirlista As String
    Public CartelFoto As String
    Public CartelProt As String
    Public cartella1 As String
    Public CartDest As String
    Public FilePdf As String
    Public Tesseram As String
    Public AttivitaTes As String
    Public LogStamp As String
    Public logoinfer As String
    Public CameraSing As String
    Public AttivitaAff As String
    Public OGGETTORES As String
    Public MoviAttiv As String
    Public CartelCom As String
    Public Ritorno As String
    Public MotivMovi As String
    Public Procedura As String
    Public Cartella2 As String
    Public CartellaElab As String
    Public camporicerca As String
    Public VariabRicerca As String
    Public CampoRic1, CampoRic2 As String
    Public VoceVecchia As String
    Public oggi As String
    Public AnnoR As Integer
    Public rst2
    Public X As Integer
    Public dataoggi
    Public gg As String
    Public mm As String
    Public aaaa As String
    Public CODICE As String
    Public MESSAGGIO As String
    Public datacontrll As String
    Public cmov, ngruppo As String
    Public User, Pass, Avvio, Ruolo, Extention, FExtension, strPath
    Public dataoggo
    Public ImpPremio
    Public PercorsoFile As String
    Public LannoA As String
    Public messag_ As String
    Public vocex As String
    Public EventoStra As String
    Public risposta As String
    Public passaggi As String
    Public contratto As String
    Public datacontrollata
    Public utente, lettera
    ''' <summary>
    ''' All three are Date and start at Date.MinValue, as does every Date field here without an
    ''' initializer.
    ''' </summary>
    Public DT, Dm, Gr As Date
    ''' <summary>
    ''' The trailing As Object covers all six names. wg(1000) gives an upper bound, not a length, so
    ''' wg has 1001 slots numbered 0 to 1000; every array below follows the same bound rule.
    ''' </summary>
    Public Na, Dip, IPr, w, a, B, wg(1000) As Object
    Public numvoce, numpag, pagini, pagfin, GiEven
    Public DestFileLICE As String
    Public licenza As String
    Public cartelstamp As String
    Public Cartelpdf As String
    Public cartel As String
    Public carte1 As String
    Public anno As String
    Public NomeFile As String
    Public nomefileLICE As String
    Public nomefileprimnot As String
    Public nomefilebanca As String
    Public nomefilepropr As String
    Public nomefileappa As String
    Public nomefileperi As String
    Public nomefilenote As String
    Public nomefilefatt As String
    Public nomefilecata As String
    Public nomefilevie As String
    Public nomefiletess As String
    Public nomefileCompl As String
    Public cartelcopia As String
    Public Cartellaarc As String
    Public DestiFile As String
    Public DestFile As String
    Public destfilepropr As String
    Public DestfileBanca As String
    Public destfileappa As String
    Public destfileperi As String
    Public nomefilepren As String
    Public destfilepren As String
    Public nomefileclie As String
    Public destfileclie As String
    Public destfilenote As String
    Public destfileprimnot As String
    Public nomefilecitt As String
    Public destfilecitt As String
    Public destfilespes As String
    Public destfilecont As String
    Public destfilefatt As String
    Public destfilecata As String
    Public destfilevie As String
    Public destfiletess As String
    Public destfileCompl As String
    Public provenienza As String
    Public DestfileCentro As String
    Public Azione As String
    ''' <summary>
    ''' Mixed list: each As covers the names since the previous As. IndirDati and FILE are Object,
    ''' while annog, annogestione, EventoPross and FPath are String, like FExtention.
    ''' </summary>
    Public IndirDati, FILE As Object, annog, annogestione, EventoPross, FPath As String, FExtention As String
    Public CodAtt As String
    Public CodSocAtt As String
    Public AnnAtt As String
    Public ImpContrAtt As String
    Public ContributoAttivo As String
    Public NProt As String
    Public AProt As String
    Public SProt As String
    Public DProt As String
    Public OProt As String
    Public DeProt As String
    Public MIProt As String
    Public EProt As String
    ''' <summary>
    ''' All eight names are String, and the six names on the next line are all Integer, starting at
    ''' 0.
    ''' </summary>
    Public cofi, aa, anog, AG, Doc, dtn, cof, car As String
    Public ndi, n, npa, nc, Ns, nuco As Integer
    Public xcf As String
    Public le, carte2, carte3 As Object
    Public lett As String
    Public kz, kj As Integer
    ''' <summary>
    ''' letc has 6 slots (0 to 5) and letn has 21 slots (0 to 20).
    ''' </summary>
    Public letc(5), letn(20) As String
    Public cifra As Single
    Public DatiComuni As String
    Public capcit As String
    Public city As String
    Public numcit As String
    Public nomecit As String
    Public capcity As String
    Public provcit As String
    Public istatcit As String
    Public notacit As String
    Public nazioncit As String
    Public nomecitta As String
    Public codicitta As String
    Public provcitta As String
    Public capcitta As String
    Public codvie As String
    Public codcit As String
    Public denvie As String
    Public meserich As String
    Public NomeCentro As String
    Public NomeCentroVecchio As String
    Public Via_Ce As String
    Public Citta_Ce As String
    Public cap_Ce As String
    Public Telefono_Ce As String
    Public Quota_Ce As String
    Public pativa_Ce As String
    Public responsabile_Ce As String
    Public telresp_Ce As String
    Public email_Ce As String
    Public Prov_Ce As String
    Public Premio_Ce As String
    Public GruppoAffigl As String
    Public ImportoAffigl As String
    Public IBAN_CE As String
    Public codaddtessera As String
    Public DescrAddTessera As String
    Public CodAddTess As String
    Public DescrAddTess As String
    Public CodTesAFF As String
    Public QuoTesAFF As String
    Public DesTesAFF As String
    Public IndirURL As String
    Public CFPres As String
    Public TipoAssoc As String
    Public StatoLice As String
    Public ContrAttiv As String
    Public SceltAss As String
    Public IntesAss As String
    Public ops As String
    Public SoggIva As String
    Public CostLett As String
    Public CostLenz As String
    Public PercServBar As String
    Public DatVers As String
    Public NumVers As String
    Public nbnc As Integer
    Public DenomBanca As String
    Public CittaBanca As String
    Public IntestatarioConto As String
    Public NumeroConto As String
    Public CodiceIban As String
    Public CodAccesso As String
    Public codiceprop As String
    Public liban As String
    Public libanx As String
    Public nccc As String
    ''' <summary>
    ''' Rigal2 is Object and Cassa is Double, starting at 0.
    ''' </summary>
    Public Rigal2 As Object, Cassa As Double
    Public ni, nn As Object
    Public ImMovR As Object
    Public MovimR As Object
    Public DaMovR As Object
    Public CSocio, Cmovimento As Object
    Public DataMovimento As Object
    Public ArchS, k, nomesoc, PrimSoc, PrimNotEvento, passaggio, NREC, spesatot, tx13pri, tx13dop, tx13dif, inser As Object
    Public CompagnoSocio, valorepaga, QuotaPartec, QuotaAcconto, MaggiorazioneCamera, ScontoSocio, MaggioreSconto, Prenotaz As Object
    Public codmov, desmov, AnnoT, Annox, NUCLI, etacli As Object
    Public viaCL, cittaCL, nomeCL, cofis, nomy, numcli, nomecli, viacli, capcli, cittacli, telecli As String
    Public provcli, CodFisCli, Emailcli, Annotess, datnasccli, datrinnovo, Pensione, AttivPis, Lavoro As String
    Public AttivPal, Note, AttivBal As String
    Public cittanasc, ProvNasc, StatoAnag, CompagnoSoc As String
    Public CodiceAttivitaV, CodiceAttivitaN, NTess, nomevecchio, dtnasc, LibroSoci As String
    Public nomsocio, gruppo As Object
    Public nnt As String
    Public NotaPre As String
    Public NumePre As String
    Public VoceCosti As String
    Public MotivoMov As String
    Public Voce As String
    Public parolacerca As String
    Public TipoPre As String
    Public da As Date
    Public nupr, acag, impor, acpr, alts, cauz, nuri, nuap, impaccont As String
    Public CodSoc As String
    Public DataRinn As String
    Public annotessera As String
    Public AttivPisc, AttivPale, AttivBallo, AttivGinn, AttivBGrup As String
    Public NumTessAff As String
    Public FileNum As Object
    Public anntes As String
    Public TESS As String
    Public CodiceSoc As String
    Public ComunDive As String
    Public NAffDive As String
    Public NumEve As String
    Public TotaIncas As Object
    Public importo, EventoStraord As Object
    Public ImpDetr As String
    ''' <summary>
    ''' Each of these three String arrays has 10001 slots, all Nothing until written. They are
    ''' allocated when the module initializes, whether used or not.
    ''' </summary>
    Public lineastampa(10000), VoceCosto(10000), movimento(10000) As String
    Public CodiceCa(10000) As Object
    ''' <summary>
    ''' Bounds 1000 and 1000 give 1001 × 1001 = 1,002,001 String slots, all starting as Nothing.
    ''' </summary>
    Public NotePre(1000, 1000) As String
    Public CodSocMov As String
    Public Movim As String
    Public NumIban As String
    Public ImMov As String
    Public MotMov As String
    Public DaMov As String
    Public docMov As String
    Public TipMov As String
    Public NumAss As String
    Public AnnoGest As String
    Public CodGrup As String
    Public DescrizDoc As String
    Public NRicevStra As String
    Public OperatoreMov As String
    Public Vocespesa As String
    Public NumScontr As String
    Public DescVoce(10), voci(1000) As Object
    Public DifferenzaP(1000) As Object
    ''' <summary>
    ''' All eight are Double and start at 0.
    ''' </summary>
    Public CASSBANC, CASS, BANC, CASSBANCP, CASSP, BANCP, IMPBANC, IMPATT As Double
    ''' <summary>
    ''' ImPentr and ImpUscit have 10001 slots each. impcass, EntrTot and UsciTot each have 1001 ×
    ''' 10001 = 10,011,001 Object slots. All five arrays are allocated at module initialization, so
    ''' their memory is taken the first time any member of the module is used.
    ''' </summary>
    Public ImPentr(10000), ImpUscit(10000), impcass(1000, 10000), EntrTot(1000, 10000), UsciTot(1000, 10000) As Object
    Public totdisavanzop, totdisavanzo As Double
    ''' <summary>
    ''' EntrCasP and UsciCasP are 6 × 12 grids of Double (indexes 0 to 5 and 0 to 11). TotEP and
    ''' TotUP have 6 entries and DisavanzoP has 11. Double elements start at 0, so unwritten cells
    ''' add nothing to a sum.
    ''' </summary>
    Public EntrCasP(5, 11), UsciCasP(5, 11), TotEP(5), TotUP(5), DisavanzoP(10) As Double
    Public ResiduoPrec As Double
    ''' <summary>
    ''' These arrays have the same shapes as the P-suffixed arrays above, so an index valid for one
    ''' set is valid for the other.
    ''' </summary>
    Public EntrCas(5, 11), UsciCas(5, 11), TotE(5), TotU(5), Disavanzo(10) As Double
    Public DisavPrec(10) As Double
    Public InposteACorr, ImposteAPrec As Double
    Public TotEGest, TotEGestp, TotUGest, TotUGestp As Double
    ''' <summary>
    ''' Only TotaleEn, TotaleUs and Disavanz are arrays, with 1001 slots each; TotaleEntrate,
    ''' TotaleUscite and DisavanzTot are single Object values.
    ''' </summary>
    Public TotaleEn(1000), TotaleUs(1000), Disavanz(1000), TotaleEntrate, TotaleUscite, DisavanzTot As Object
    ''' <summary>
    ''' nnv has 1001 slots and EntrMov 5001.
    ''' </summary>
    Public nnv(1000), EntrMov(5000) As Object
    Public operat As String
    Public DestFileFornit As String
    Public NomeVeccForn As String
    Public nomefileFornit As String
    Public NomFornitor As String
    Public IndiFornitore As String
    Public CittaFornitore As String
    Public CFiscFornitore As String
    Public PIvaFornitore As String
    Public TelefFornitore As String
    Public emailFornitore As String
    Public IbanFornitore As String
    Public bancFornitore As String
    Public CodFornitore As String
    Public CDF As String
    Public nriga, fe As Object
    Public Scadenza As Date
    Public Documento As String
    Public Documentom As String
    Public DataDocumento As Date
    Public DataDocumentom As Date
    Public NomFornitore As String
    Public AssegnoPag As String
    Public Paga As String
    Public DataPagamento As Date
    Public Modalita As String
    Public CodiceGruppo As String
    Public CodiceSpesa As String
    Public AnnoGestSpesa As String
    Public DestFileSca As String
    Public messaggioostampa As String
    Public datascad2 As String
    Public destfileCONTC As String
    Public nomefileCONTC As String
    Public DaMovCont As String
    Public MovimCont As String
    Public ImMovCont As String
    Public NumAssCont As String
    Public AnnoGestCont As String
    Public CodGruppo As String
    Public VoceRicerca As String
    Public CodiceRicerca As String
    ''' <summary>
    ''' Typed Date, so assigning text to it converts the text as a date and throws
    ''' InvalidCastException when the text is not one.
    ''' </summary>
    Public Fornitore As Date
    Public dafat As Date
    Public Dtex, dx, dc As Date
    Public nufat As String
    Public coclifat As String
    Public coprofat As String
    Public descfatt As String
    Public impofatt As String
    Public Aliqfatt As String
    Public flegiva As String
    Public ritacco As String
    Public totalfatt As String
    Public Sald As String
    Public Acc As String
    Public AnnoEsercizio, AnniSocio, numprenot As Object
    Public pre As String
    Public evento As String
    Public DatVersEve As String
    Public CodClieEve As String
    Public CodMoviEve As String
    Public ImpContEve, QuoAccEve As Object
    Public MezzTraspEve As String
    Public NumRegPriNot As String
    Public DestFileEvent As String
    Public ImpAccEve As String
    Public DestFileTitoli As String
    Public Titolo As String
    Public DescrTitol As String
    Public QuotaTitol As String
    Public NomeNonSoc As String
    Public TeleNonSoc As String
    Public StatoPrenot As String
    Public codGruppoMov As String
    Public annoevento As String
    Public NNonSocio As String
    Public SommPagata As String
    Public SommRestituita As String
    Public PenaleAddebito As String
    Public SommTotale As String
    Public destfilefreq As String
    Public TesSoc As String
    Public AttiSoc As String
    Public MeseAtt As String
    Public AnnoAtt As String
    Public InpoSoc As String
    ''' <summary>
    ''' Contrib has 6 String slots. Valorcontr below has no As clause, so it is an Object array of
    ''' 10 slots.
    ''' </summary>
    Public Contrib(5) As String
    Public Valorcontr(9)
    Public RifMese As String
    Public MeseA As String
    Public ContrCentro As String
    Public TotVers As String
    Public Colon As String
    Public Credito As Object
    Public TesSocV, AttiSocV, MeseAttV, AnnoAttV, MeseIniz, MeseFine As Object
    Public destfileGrup As String
    Public CodGrupMov As String
    Public DescGrupMov As String
    Public MezTrasp As String
    Public CodGr(1000) As String
    Public DescGr(1000) As String
    ''' <summary>
    ''' 101 Object slots each.
    ''' </summary>
    Public rigaa(100), rigab(100) As Object
    Public StampAttiv, NumSoc, AnnoCompl, DataStamp, DataSta, OblMezzo, ScontSocio, ExtEta, ExtImporto As String
    Public MaggiorCam As String
    Public Disco As String
    Public CartNuova As String
    Public Cart1Nuova As String
    Public Arch, NumeroNCli, NomeNCli, ViaNCli, CapNCli, CittaNCli, TeleNCli, ProvNCli, CodfisNCli, DatNascNCli As String
    Public insute As String
    Public np, nome, codcl As String
    Public AnnoRimb As String
    Public GiornoRimb As String
    Public CodiceRimb As String
    Public InportoRimb As String
    Public InportoNRimb As String
    Public PeriodoRimb As String
    Public PeriodoNRimb As String
    Public SocioRimb As String
    Public AddPen As String
    Public ResidVers As String
    Public NumRic, DatRic, AnnRic As String
    Public NotUtil As String
    Public NumRig As String
    Public DatAcq As String
    Public ImpAcq As String
    Public NumCC, NIBloc, NFBloc, DRit, Blocc, NumBloc, NumeAss, DEmis, Benef, ImpAss As String
    Public NCCorr As String
    Public UltimoAssegno As String
    Public DPF As String
    Public NFP As String
    Public DFT As String
    Public MPF As String
    Public DataRitiro As String
    Public NumeroBlocco As String
    Public NumeroInizio As String
    Public NumeroFine As String
    Public NumeroTessere As String
    Public AnnoTesseramento As String
    Public CostTessAff As String
    Public CostTessAffi As String
    Public CostoTotaleTessera As String
    Public DatMagCost As String
    Public ImpMag As String
    Public SocioCom As String
    Public OggettoCom As String
    Public DataCom As String
    Public TestoCom As String
    Public PersonCentro As String
    Public attivi, CdAtt, DsAtt, NmIstr, RsIstr, CtIstr, CfIstr, IvIstr, IbIstr, CostMagg As String
    Public CodeUni As String
    Public Socio, Attiv_X, NAttiv, ANNOCORR, lunnom, annorif As Object
    Public nvt, nmt, nv, nm, vc, ve, vu, j, RigA, P, wp, wa, Totale, nt, ls As Integer
    Public TotaleEntrateP, TotaleUsciteP As Object
    ''' <summary>
    ''' With no As clause these are all Object. codiceprest has 31 × 1001 = 31,031 slots,
    ''' CdMovimento 1001 × 1001 = 1,002,001, NumeroDaCanc 101, and NumRecord is a single value.
    ''' </summary>
    Public codiceprest(30, 1000), CdMovimento(1000, 1000), NumeroDaCanc(100), NumRecord
    Public entrat, uscit, residuo, nmov, passag As String
    ''' <summary>
    ''' 16 slots, indexes 0 to 15; mmese further down has the same bounds but holds Object.
    ''' </summary>
    Public nmese(15) As String
    Public lungnota, nnota, NumMov, DescrizioneMov, RicevStra, Emov, spbn, cl, fornit, xfornit, lunFor, Fornitor, cgr, imp1, imp2, hh, Docun, CodiceU, CodiceE As Object
    Public descrvoc, lunghez, DaMovi, TotaleE, TotaleU, xl, dgruppo, lun, sociox, nl, cognome, NomeR, socior As Object
    Public inserim, lnom, via, citta, telefono, cf, email, TesseraPrim, immagine11, immagine1, immagine2, nb As Object
    Public Contanti, CBanca, CCMese(1000), ResidMese(1000), CGrupp(1000), ImpMov, ContoMese(1000), ContMese(1000) As Object
    Public ResiduoP, ResiduoTotale As Object
    ''' <summary>
    ''' All five are Double and start at 0.
    ''' </summary>
    Public GestCc, GestCent, GestAtt, GestMot, GestViag As Double
    Public Scelta, viascelta As String
    Public Etarich As Object
    ''' <summary>
    ''' NumerP is String. PLE, NumerC and Ne take the earlier As Object, and numercli takes the
    ''' final one.
    ''' </summary>
    Public PLE, NumerC, Ne As Object, NumerP As String, numercli As Object
    Public TotPos, AdPos As Object
    Public BUFFER As String 'variabile di supporto che serve a contenerei dati letti        
    Public NRFILE As Integer   'variabile che conterrà , poi il  numero del file aperto         
    Public sRiga As String 'Varaibile che servirà a scansionare ogni singola riga della nostra stringa appena letta e poi visulizzata
    Public Oggetto, annomort As Object
    ''' <summary>
    ''' The initializer copies the value NomeFile has when the module initializes, which is Nothing
    ''' because NomeFile has no initializer. Later assignments to NomeFile do not change fullPath.
    ''' </summary>
    Public fullPath As String = NomeFile
    ''' <summary>
    ''' Created during module initialization, so it is an empty list rather than Nothing until
    ''' something adds to it or replaces it.
    ''' </summary>
    Public linee As New List(Of String)
    Public linea As String
    ''' <summary>
    ''' All untyped, so Object; ogget has 1001 slots.
    ''' </summary>
    Public MioFile, ogget(1000), C, FileName, FileFinale
    Public rg, datanasci, gin, men, anna, DaStamp, cr, provenienzaVecchia, MeseNasc As Object
    Public rig As Integer
    Public SommaPrec As Double
    Public ConfRuolo, ConfUser, ConfPass, Operatore As String
    Public ModUser, ModPass As String
    Public MAttivoUser, MAttivoPass, MAttivoRuolo As Object
    ''' <summary>
    ''' These flags are Object, while the AttivoFlag fields further down are String; copying between
    ''' them converts the value to text at run time.
    ''' </summary>
    Public MAttivoFlag1, MAttivoFlag2, MAttivoFlag3, MAttivoFlag4, MAttivoFlag5, MAttivoFlag6, MAttivoFlag7, MAttivoFlag8 As Object
    Public MAttivoFlag9, MAttivoFlag10, MAttivoFlag11, MAttivoFlag12, MAttivoFlag13, MAttivoFlag14 As Object
    Public ModRuolo As String
    Public ModCk1, ModCk2, ModCk3, ModCk4, ModCk5, ModCk6, ModCk7, ModCk8, ModCk9 As String
    Public ModCk10, ModCk11, ModCk12, ModCk13, ModCk14 As String
    Public NewUser, NewPass, NewConfermaPass, PassAdesso As String
    Public nmecli, cgcli, nmcli, codcitta, ultlet, nominativo, anrif, anric, DTnas, gio, mes, ann As Object
    Public messag1, lunsoc, DataNascita, Ricevuta, ricev, nricev, G, Numens As Object
    Public datacontr1, datacontr2, datadopo, ando, AnnoC As Object
    Public prenot As String
    Public impvers, nnc, import, totincas, T As Object
    Public annotesseraV, annoricerca As Object
    Public nfisc, at, soc1, ate, soci As Object
    ''' <summary>
    ''' Uom and Don have 6 slots each; soc, nuis, NuTe and etaclie have 11.
    ''' </summary>
    Public Uom(5), Don(5), soc(10), nuis(10), NuTe(10), etaclie(10) As Object
    Public Totiscr, TotDon, TotUom, etatotale As Object
    Public SocNC(10), Deced(10), DecVec, DeceN(5), AnnoControl(10), datates, AnTes, AnRin, AnnoDec, SocVec, N_Soc, y, YX, xx As Object
    ''' <summary>
    ''' Each is an Object array of 101 slots; iscr is a single value and Iscri has 11 slots.
    ''' </summary>
    Public IsEmpty(100), IsNull(100), Iscri(10), iscr As Object
    ''' <summary>
    ''' Camp1 to Camp9 are String and arrFlds is Object.
    ''' </summary>
    Public Camp1, Camp2, Camp3, Camp4, camp5, Camp6, Camp7, Camp8, Camp9 As String, arrFlds As Object
    Public numero, numeroassegno As Object
    Public NASS(10), ASN As Object
    Public RigaLista As String
    Public ParoladiRicerca As String
    Public gid, meo, med, lung1, NumRec, numlib, titolovecc, NomeRich, DatStamp, Lung, lungh As Object
    Public annotesse(10), AnnoMorte, DataMorte As Object
    Public DefTs(10), DefNt(10) As Object
    Public numeasse, rimborso, rimbors, FileString, freg As Object
    Public mesereg(10), annoreg(10), NFreg As Object
    Public mesex As Object
    Public Attività(5), SocioAtt, CodiceAtt, SommaDebi, Annotesser, AttivBGru, nfr, annof As Object
    Public annoMin, annoMax, MeseCorr, Registro, Annofre, mesefre, impmese, SommaMese, Nat, nomesocio, TotCont, ArchContr As Object
    ''' <summary>
    ''' Long here is 64-bit, as are PagaQta, VendIdCliente, VendMovimento and
    ''' MovimentiArticoloGiacenza.
    ''' </summary>
    Public PagaIdVendita, PagaIdCliente As Long
    Public PagaCliente As String
    Public PagaEuro, solopag As Object
    Public PagaArticolo As String
    Public PagaData As Date
    Public PagaQta As Long
    Public PagaPagato As String
    Public ConnessioneBar As String
    Public VendIdCliente, VendMovimento As Long
    Public VendCognome, VendNome, VendArticolo As String
    Public VendPrezzoVendita As Double
    Public VendDataVendita As Date
    Public VendPagato As String
    Public ts, impres, nominat As String
    Public imptes As Double
    Public MovimentiArticolo As String
    Public ValoreTessAff As String
    Public TableExists As String
    Public MovimentiArticoloGiacenza As Long
    Public Ruol As String
    Public LoginUser As String
    Public PassUser As String
    Public UserPrimo, PassPrimo, ConfermaPassPrimo As String
    ''' <summary>
    ''' All eleven are String and start as Nothing.
    ''' </summary>
    Public AttivoUser, AttivoPass, AttivoRuolo, AttivoFlag1, AttivoFlag2, AttivoFlag3, AttivoFlag4, AttivoFlag5, AttivoFlag6, AttivoFlag7, AttivoFlag8 As String
    Public AttivoFlag9, AttivoFlag10, AttivoFlag11, AttivoFlag12, AttivoFlag13, AttivoFlag14 As String
    ''' <summary>
    ''' NumeroBloccoU and numtess are single Object values; the five arrays have 21 slots each.
    ''' </summary>
    Public NumeroBloccoU, nbl(20), Blc(20), NumTesseraINI(20), NumTesseraFIN(20), TessCons(20), numtess As Object
    Public ccli, dfblv, Passo, lini, lfin, imptesass As Object
    Public TesAss, nblo, ValRes, valscr, mov, BlocPrec, blocx, nx, NumeroBl As Object
    Public nr, dfbl, gx, CostTotTes, Tesrest, TotaleRes As Object
    Public atvt(5) As Object
    ''' <summary>
    ''' rst3 is a plain Object, unlike rst and rst1, which are typed readers; the same goes for rst2
    ''' and for rst4 to rst6. Somma has 10 slots.
    ''' </summary>
    Public numerSoc, nf, Somma(9), nomric, attivric, AnnoA, rst3, diffVoce, attivfreg, impmesetot, contrTotale, TotDaVers, ax As Object
    Public Indirlist, ImpContTot, nonpag, ImpContcli, CameraS As Object
    Public messaggio1 As Object
    Public variabile As Object
    Public xnpa, xnc, codpaese, sesso, ncar, riscog, risnom, vocal As Object
    Public risult, nrt, nomsoc, nome2, foto, foto1, tessaff, rst4, rst5, rst6 As Object
    Public mmese(15), MeseRic, NumMese, MeseTrov As Object
    ''' <summary>
    ''' CodEntr and DescMovi have 501 slots each; the other names are single Object values.
    ''' </summary>
    Public CodEntr(500), DescMovi(500), annoprec, AnnoTrov, OperatMovi, bast, datcontr, TAF, rinanpr, annop, CodSocP, nso As Object
    ''' <summary>
    ''' Seven Object arrays of 21 slots each, indexes 0 to 20, so one index can address the same
    ''' position in all of them.
    ''' </summary>
    Public CTA(20), CTT(20), DMC(20), IM(20), ID(20), NTB(20), IP(20) As Object
    Public extra, H, HI, Rinnovo, DRinnovo, pisc, pale, ballo, pagg, nmri, xls, WB1, WB, cartellax, dbs1, TESS_TO As Object
    Public msoFalse, msoScaleFromTopLeft As Object
    ''' <summary>
    ''' numRighe and indRiga are Integer. Everything after them is Object, so xlTypePDF, xlLandscape
    ''' and the other xl names are ordinary fields, each Nothing until assigned.
    ''' </summary>
    Public numRighe, indRiga As Integer, xlTypePDF, OldFn, annotes, xlQualityStandard, xlLandscape, xlCenter, xlBottom, xlContext As Object
    Public maxCol, maxRiga As Object
    Public nuric, SaldNum, datpren, proprietario, pag, data, SpePos, F, L, saldo As Object
    ''' <summary>
    ''' impmes, totimpmese and mexe have 10 slots each; nomereg and resto have 501.
    ''' </summary>
    Public impmes(9), nomereg(500), totimpmese(9), mexe(9), ImpSald, resto(500), totresto, totmovi, ATTIVITAS, ATTIV, PrenotPag, AnGs, numpre As Object
    Public periodo, mese, an1, an2, valore1, valore2, xlPortrait As Object
    ''' <summary>
    ''' Attivita here is a String, separate from the Object array Attività declared earlier; the
    ''' accented letter makes them different identifiers.
    ''' </summary>
    Public Attivita As String, cartel1, cartel2, annosucc As Object
    Public FilDati, AnnoCred, CodCred, ImpCred, datRimbCred, datCreaCred, SocCred, CodCas, DesCas As String
    Public TotaleEntrateA, TotaleUsciteA As Double
    Public TotaleEntrateM, TotaleUsciteM As Double
    Public TotaleEntrateQ1, TotaleUsciteQ1 As Double
    Public TotaleEntrateQ2, TotaleUsciteQ2 As Double
    Public TotResQ1 As Double
    Public TotResQ2 As Double
    Public ResMese As Double
    Public ResAnno As Double
    Public IFatt As String
    Public RFatt As String
    Public AnnoAtti As String
    Public ContCent(10), CosAtt(10) As String
    Public MsCor As String
    ''' <summary>
    ''' DifferenzaTotP2 is String; CASBANCP, CASBANC and ResiduoPrecp are Double.
    ''' </summary>
    Public DifferenzaTotP2 As String, CASBANCP, CASBANC, ResiduoPrecp As Double
    Public ContrCent(10) As Object
    Public File_ic, fullPathic, percscont As Object
    ''' <summary>
    ''' 7 slots, indexes 0 to 6.
    ''' </summary>
    Public Attiviti(6) As Object
End Module
