' Sets up the folder layout and Access databases the program works from, and keeps the folder
' paths in a text address file whose lines are shown in labels on the Paginiz form.
' ControlloIndirizzoDati finds the address file. When it is missing, controllacartelle and
' CreaCartelle build the print and archive folders, and scrivi_cartelladati appends each subfolder
' path to the file in a fixed order. When it is present, its lines are read back into the labels.
' controlloDBdati then takes the data folder from the first label and, for each database file name
' put in Archivio, builds a Jet OLEDB connection and creates the database and its tables if the
' file is absent. Module-level state such as percorso, Cartella, Archivio, provenienza and
' cartellafile carries values from one call to the next, so the order of calls matters.
Imports System.IO
Imports System.DirectoryServices
Imports System.Data.DataTable
Imports System.Data.DataSet
Imports System.Data.Sql
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Module Module1
    '-------Variabili x ricerca Titoli bilancio
    Public GestCc As Double
    Public GestCent As Double
    Public GestAtt As Double
    Public GestMot As Double
    Public GestViag As Double
    'Sub per apertura database 
    Public Sub apreconnessione()
        ' Each apreconnessione variant builds the same Jet string from the current CartelArchiv
        ' and Archivio but stores the connection in its own shared variable, so several databases
        ' can be held at once; the connection is only constructed here, not opened.
        stringaconn = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & CartelArchiv & Archivio
        Connessione = New OleDbConnection(stringaconn)
    End Sub
    Public Sub apreconnessioneE()
        stringaconn = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & CartelArchiv & Archivio
        ConnessioneE = New OleDbConnection(stringaconn)
    End Sub
    Public Sub apreconnessioneS()
        stringaconn = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & CartelArchiv & Archivio
        ConnessioneS = New OleDbConnection(stringaconn)
    End Sub
    Public Sub apreconnessioneU()
        ' The U and P variants trim spaces around CartelArchiv; the others use it unchanged.
        stringaconn = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & Trim(CartelArchiv) & Archivio
        ConnessioneU = New OleDbConnection(stringaconn)
    End Sub
    Public Sub apreconnessioneP()
        stringaconn = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & Trim(CartelArchiv) & Archivio
        ConnessioneP = New OleDbConnection(stringaconn)
    End Sub

    Public Sub leggi_cartelladati()
        Paginiz.Label26.Text = ""
        Paginiz.Label48.Text = ""
        Paginiz.Label50.Text = ""
        Paginiz.Label52.Text = ""
        Paginiz.Label61.Text = ""
        Paginiz.Label66.Text = ""
        Paginiz.Label92.Text = ""
        FILE = "indirizzo_dati.txt"
        cartellafile = CartellaOrig & FILE
        FileNum = FreeFile()
        On Error Resume Next
        ' A failure to open the file is suppressed, and normal error handling is restored straight
        ' after.
        FileOpen(FileNum, cartellafile, OpenMode.Input)
        On Error GoTo 0

        ' Each line is read as "path,number": elem(0) is the folder and elem(1) picks the label,
        ' e.g. "C:\Elsavo\archivio\Fatture\,2" fills Label48. A number outside 1–7, or text that
        ' Val reads as 0, fills no label.
        Do Until EOF(FileNum)
            MioDato = LineInput(FileNum)
            elem = Split(MioDato, ",")
            NumElem = UBound(elem)
            ' An empty line jumps past the parsing, so Na and CartellaDati keep the previous
            ' line's values and that label is set again; a non-empty line needs a comma, or
            ' elem(1) is out of range.
            If MioDato = "" Then
                GoTo 1
            End If
            Na = elem(1)
            CartellaDati = elem(0)
            elem = Split(CartellaDati, "\")
            NumElem = UBound(elem)
            ' Keeps the drive in upper case plus the first folder, e.g. "c:\Elsavo\archivio\Dati\"
            ' gives "C:\Elsavo\".
            Cartella = UCase(elem(0)) & "\" & elem(1) & "\"
1:          If Val(Na) = 1 Then
                Paginiz.Label26.Text = CartellaDati
            End If
            If Val(Na) = 2 Then
                Paginiz.Label48.Text = CartellaDati
            End If
            If Val(Na) = 3 Then
                Paginiz.Label50.Text = CartellaDati
            End If
            If Val(Na) = 4 Then
                Paginiz.Label52.Text = CartellaDati
            End If
            If Val(Na) = 5 Then
                Paginiz.Label61.Text = CartellaDati
            End If
            If Val(Na) = 6 Then
                Paginiz.Label66.Text = CartellaDati
            End If
            If Val(Na) = 7 Then
                Paginiz.Label92.Text = CartellaDati
            End If
        Loop
        FileClose(FileNum)


    End Sub
    Public Sub Caricaiconebase()
        ' The leading backslash is needed because percorso is held without a trailing one, e.g.
        ' "C:\Elsavo".
        File_ic = "\indirizzo_icone.txt"
        fullPathic = percorso & File_ic
    End Sub
    Public Sub ControlloIndirizzoDati()
        Paginiz.Label26.Text = "" 'indirizzo Cartella Dati
        Paginiz.Label48.Text = "" 'indirizzo cartella PDF
        Paginiz.Label50.Text = "" 'indirizzo cartella Foto
        Paginiz.Label52.Text = "" 'indirizzo cartella protocolli
        Paginiz.Label61.Text = "" 'indirizzo cartella Verbali
        Paginiz.Label66.Text = "" 'cartella Bilanci
        Paginiz.Label92.Text = "" 'cartella Comunicazioni
        Paginiz.Label21.Text = "" 'cartella Elaborati
        FILE = "\indirizzo_dati.txt"
        ' fullPath is worked out only when still empty, so a path set earlier is kept; outside
        ' CAMBIOINDI, percorso also becomes CartellaOrig.
        If fullPath = "" Then
            If provenienza = "CAMBIOINDI" Then
                fullPath = CartellaOrig & FILE
            Else
                fullPath = percorso & FILE
                CartellaOrig = percorso
            End If

            Paginiz.Label23.Text = fullPath
        End If
        nr = 0
        FilDati = "NO"
        ' With no address file, the root is the first two path segments, e.g.
        ' "C:\Elsavo\indirizzo_dati.txt" gives "C:\Elsavo". Folders are then created and their paths
        ' written to the file.
        If IO.File.Exists(fullPath) = False Then
            MioDato = fullPath
            elem = Split(MioDato, "\")
            NumElem = UBound(elem)
            Cartella = Trim(elem(0)) & "\" & Trim(elem(1))
            ' The check must come before controllacartelle, which creates a missing archivio
            ' folder and then runs CreaCartelle itself; CreaCartelle therefore runs once whether
            ' the folder existed or not.
            Dim esisteArchivio As Boolean = Directory.Exists(percorso & "\archivio\")
            ' controllacartelle sets Cartella to percorso & "\archivio\", replacing the value
            ' above, and that is the root CreaCartelle builds under.
            controllacartelle()
            If esisteArchivio Then
                CreaCartelle()
            End If
            Exit Sub
        End If
        FilDati = "SI"
        Using sr As New StreamReader(fullPath)
            linea = sr.ReadLine()
            nr = nr + 1
            Paginiz.Label26.Text = linea
            MioDato = linea
            elem = Split(MioDato, "\")
            NumElem = UBound(elem)
            percorso = Trim(elem(0)) & "\" & Trim(elem(1))
            ' Checks whether the second segment starts with "Users": "C:\Users" gives Mid from
            ' position 4, length 5 = "Users", and percorso then comes from indirizzo.
            If (Mid(percorso, 4, 5)) = "Users" Then
                percorso = indirizzo
            Else
                ' Keeps the text before "\archivio\": "D:\Elsavo\archivio\Dati\" finds it at 10,
                ' so Left(…, 9) = "D:\Elsavo". The line must contain "\archivio\", otherwise Left
                ' gets a length of -1 and raises an error.
                percorso = Left(linea, InStrRev(linea, "\archivio\") - 1)
            End If
            Do While Not linea Is Nothing
                linee.Add(linea) ' aggiungo la linea letta alla List(Of String)
                linea = sr.ReadLine() ' proseguo la lettura alla linea successiva
                nr = nr + 1
                If nr = 2 Then
                    Paginiz.Label48.Text = linea
                End If
                If nr = 3 Then
                    Paginiz.Label50.Text = linea
                End If
                If nr = 4 Then
                    Paginiz.Label52.Text = linea
                End If
                If nr = 5 Then
                    Paginiz.Label61.Text = linea
                End If
                If nr = 6 Then
                    Paginiz.Label66.Text = linea
                End If
                If nr = 7 Then
                    Paginiz.Label92.Text = linea
                End If
                If nr = 8 Then
                    Paginiz.Label21.Text = linea
                End If
            Loop
        End Using

        Exit Sub
    End Sub
    Public Sub controllacartelle()
        Paginiz.Label23.Text = percorso
        cartelloghi = percorso & "\Logo-stampe"
        ' Dir returns an empty string when nothing matches, which is the cue to create the folder.
        If Dir(cartelloghi, FileAttribute.Directory) = "" Then
            MkDir(cartelloghi)
        End If
        cartelstamp = percorso & "\Stampe"
        If Dir(cartelstamp, FileAttribute.Directory) = "" Then
            MkDir(cartelstamp)
        End If
        ' Runs after Stampe is ensured, so print templates have a folder to go to.
        CopiaModelliStampa()
        Cartella = percorso & "\archivio\"
        ' CreaCartelle runs from here only when archivio has just been created.
        If Dir(Cartella, FileAttribute.Directory) = "" Then
            MkDir(Cartella)
            CreaCartelle()
        End If
    End Sub
    Public Sub CreaCartelle()
        ' ########  Crea Cartella Dati    #############
        rg = 0
        ' The eight folders are written to the address file in this order, and
        ' ControlloIndirizzoDati maps line n back to the same label, so reordering these blocks
        ' would put paths in the wrong labels.
        CartellaDati = Cartella & "Dati\"
        If Directory.Exists(CartellaDati) = False Then
            Directory.CreateDirectory(CartellaDati)
            rg = 1
        End If
        CartelName = CartellaDati.ToString
        Paginiz.Label26.Text = CartellaDati
        Na = 1
        IndirDati = CartellaDati
        scrivi_cartelladati()

        ' ########  Crea Cartella PDF Fatture  ##########
        Cartelpdf = Cartella & "Fatture\"
        If Directory.Exists(Cartelpdf) = False Then
            Directory.CreateDirectory(Cartelpdf)
            rg = 2
        End If
        CartelName = Cartelpdf
        Paginiz.Label48.Text = Cartelpdf
        Na = 2
        IndirDati = Cartelpdf
        scrivi_cartelladati()
        ' ########  Crea Cartella Foto        ##########
        CartelFoto = Cartella & "Foto\"
        If Directory.Exists(CartelFoto) = False Then
            Directory.CreateDirectory(CartelFoto)
            rg = 3
        End If
        CartelName = CartelFoto
        Paginiz.Label50.Text = CartelFoto
        Na = 3
        IndirDati = CartelFoto
        scrivi_cartelladati()
        ' ########  Crea Cartella Protocollo  ############
        CartelProt = Cartella & "Protocolli\"
        If Directory.Exists(CartelProt) = False Then
            Directory.CreateDirectory(CartelProt)
            rg = 4
        End If
        CartelName = CartelProt
        Paginiz.Label52.Text = CartelProt
        Na = 4
        IndirDati = CartelProt
        scrivi_cartelladati()
        ' ########  Crea Cartella Verbali     ##############
        CartelVerb = Cartella & "Verbali\"
        If Directory.Exists(CartelVerb) = False Then
            Directory.CreateDirectory(CartelVerb)
            rg = 5
        End If
        CartelName = CartelVerb
        Paginiz.Label61.Text = CartelVerb
        Na = 5
        IndirDati = CartelVerb
        scrivi_cartelladati()
        ' ########  Crea Cartella Bilanci     ###############
        CartelBil = Cartella & "Bilanci\"
        If Directory.Exists(CartelBil) = False Then
            Directory.CreateDirectory(CartelBil)
            rg = 6
        End If
        CartelName = CartelBil
        Paginiz.Label66.Text = CartelBil
        Na = 6
        IndirDati = CartelBil
        scrivi_cartelladati()
        ' ########  Crea Cartella Comunicazioni     #########
        CartelCom = Cartella & "Comunicazioni\"
        If Directory.Exists(CartelCom) = False Then
            Directory.CreateDirectory(CartelCom)
            rg = 7
        End If
        CartelName = CartelCom
        Paginiz.Label92.Text = CartelCom
        Na = 7
        IndirDati = CartelCom
        scrivi_cartelladati()
        ' ########  Crea Cartella Elaborati   ############ 
        CartellaElab = Cartella & "Elaborati\"
        If Directory.Exists(CartellaElab) = False Then
            Directory.CreateDirectory(CartellaElab)
            rg = 8
        End If
        CartelName = CartellaElab
        Paginiz.Label21.Text = CartellaElab
        Na = 8
        IndirDati = CartellaElab
        scrivi_cartelladati()
        ' #######     Visualizzazione percorso Cartella   ##########
        If rg <> 0 Then
            MsgBox("Percorso Cartella: " & vbCr & Cartella & vbCr & CartellaDati & vbCr & Cartelpdf & vbCr & CartelFoto & vbCr & CartelProt & vbCr & CartelVerb & vbCr & CartelBil & vbCr & CartelCom & vbCr & CartellaElab, , "Operazione Completata!")
        End If
        If provenienza = "CAMBIOINDI" Then
            CambiaIndirizzo.Hide()
            Azione = "CAMBIOINDI"
        End If
    End Sub
    Public Sub scrivi_cartelladati()
        ' cartellafile is worked out only on the first call and reused afterwards; it depends on
        ' FILE, which ControlloIndirizzoDati sets with a leading backslash.
        If cartellafile = "" Then
            If provenienza = "CAMBIOINDI" Then
                cartellafile = CartellaOrig & FILE
            Else
                cartellafile = percorso & FILE
            End If
        End If
        variabile = cartellafile
        ' CartelName gets a line break appended here, which is why each caller reassigns it before
        ' calling. WriteAllText with append True adds to an existing file, so running CreaCartelle
        ' on a file that already exists adds a second set of lines.
        CartelName = CartelName & vbCrLf
        My.Computer.FileSystem.WriteAllText(cartellafile, CartelName, True)
    End Sub
    Public Sub controlloDBdati()
        ' Archivio is appended to CartelArchiv with no separator, so this label must end with a
        ' backslash. Paths written by CreaCartelle do, e.g. "C:\Elsavo\archivio\Dati\".
        CartelArchiv = Paginiz.Label26.Text
        ' Archivio must be set before each apreconnessione call and before the check that follows,
        ' since both read it; each Controlla routine works on the file named just before it.
        Archivio = "Gestione_Utenti.mdb"
        apreconnessioneU()
        ControllaUtenti()
        Archivio = "DatiCentro.mdb"
        apreconnessione()
        ControllaCentro()
        Archivio = "DatiSoci.mdb"
        apreconnessioneS()
        ControllaSoci()
    End Sub
    Public Sub ControllaUtenti()
        ' provenienza is set here whether or not a database is created, so later code that tests
        ' for "CAMBIOINDI" takes its other branch.
        provenienza = "creazione"
        ' Dir with the Directory attribute also matches ordinary files, so an existing .mdb file
        ' returns its name and creation is skipped.
        If Dir(CartelArchiv & Archivio, FileAttribute.Directory) = "" Then
            CreateDbCentro(CartelArchiv & Archivio)
            AggiungiTBUtenti()
        End If
    End Sub
    Public Sub ControllaCentro()
        ' A missing DatiCentro.mdb is created with all its tables and seed rows; an existing one
        ' only has its cash report codes read.
        If Dir(CartelArchiv & Archivio, FileAttribute.Directory) = "" Then
            provenienza = "creazione"
            CreateDbCentro(CartelArchiv & Archivio)
            aggiungitabDatiCentro()
            aggiungiTabTitoli()
            AggiungiTabVoci()
            aggiungiTabGruppi()
            AggiungiTabNote()
            AggiungiCreditoSoci()
            AggiungiTabPrimanota()
            AggiungiTabContoBanca()
            AggiungiTabScadenzario()
            CreaTabFornitori()
            CreaTabRimborsi()
            CreaTabProtocollo()
            CreaTabRicevBolli()
            AggiungiTabElencoAssegni()
            AggiungiTabMovimAssegni()
            AggiungiTabElencoFattPag()
            AggiungiTAbTessereAffig()
            InseVociMovim()
            InserCausalFisse()
            InserGruppoMov()
            AggiungiTab_CodRendicCassa()
            InserisciCodiciCassa()
        Else
            LeggiTab_CodRendicCassa()
        End If
    End Sub
    Public Sub verifica_personaliz()
        ' leggiCentro fills NomeCentro and the address fields; an empty name opens the
        ' customisation form instead of filling the labels.
        leggiCentro()
        If NomeCentro = "" Then
            Azione = "PERSONALIZZA"
            Personaliz.Show()
        Else
            Paginiz.Label41.Text = NomeCentro
            Paginiz.Label42.Text = Via_Ce
            Paginiz.Label43.Text = Citta_Ce
            Paginiz.Label76.Text = TipoAssoc
        End If
    End Sub

    ''' <summary>
    ''' The age in completed birthdays: born 31/12/1980 and measured on 01/01/2020 gives 39.
    ''' </summary>
    Public Function etaAnni(ByVal nascita As Date, ByVal oggi As Date) As Integer
        Dim anni As Integer = oggi.Year - nascita.Year
        ' Subtracts a year if this year's birthday has not yet come: born 29/02/2000, on
        ' 28/02/2001 anni is 1 and AddYears(1) gives 28/02/2001, which is not later, so 1 is kept.
        If nascita.AddYears(anni) > oggi Then anni = anni - 1
        Return anni
    End Function
End Module
