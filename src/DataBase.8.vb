' Writes rows to the PrimaNota, titoli, ContoCorrente and TessereAffiliazione tables, fills form
' combo boxes and lists from Soci and VoceMov, and looks up number ranges in ElencoBlocc and
' MovimentiAssegni. No method takes arguments. Callers first set module-level variables, each
' method copies them into positional OleDb parameters, and lookups return their results through
' module-level variables and form controls. Every method closes its shared connection
' (Connessione, or ConnessioneS for Soci) before opening it, then closes it again after the
' command. Reads go through the shared reader rst, so these methods are not meant to overlap.
Imports System.Data.OleDb
Partial Module DataBase

    ''' <summary>
    ''' Turns any value into text by concatenating it with an empty string, so Nothing becomes "".
    ''' Every parameter in this module goes through it, so each one is sent as a string and the
    ''' database has to convert it to the column's type.
    ''' </summary>
    Private Function ValoreTesto(ByVal valore As Object) As String
        Return "" & valore
    End Function

    ''' <summary>
    ''' Adds one PrimaNota row from the thirteen module variables, from CodSocMov to OperatoreMov.
    ''' Nothing here checks for an existing row, so calling it twice with the same values adds two
    ''' rows.
    ''' </summary>
    Public Sub ScriviPrimaNota()

        ' Closing a connection that is already closed has no effect. Closing first means the Open
        ' below cannot fail because an earlier call left the connection open.
        Connessione.Close()
        Dim CMD As OleDbCommand = New OleDbCommand("INSERT INTO PrimaNota (CodiceSocioMov , Movimento, ImportoMov, MotivoMov, " & _
                                                   "DataMov, DocumentoMov, TipoMov, NumeroAssegno, AnnoGestione, CodiceGruppo, Documento,RicevutaStra,Operatore) VALUES (" & _
                                                   "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);")
        ' OleDb binds "?" placeholders by position and ignores the parameter names. The order of
        ' these AddWithValue calls must match the column list above exactly; swapping two lines
        ' would put values in the wrong columns.
        CMD.Parameters.AddWithValue("?", ValoreTesto(CodSocMov))
        CMD.Parameters.AddWithValue("?", ValoreTesto(Movim))
        CMD.Parameters.AddWithValue("?", ValoreTesto(ImMov))
        CMD.Parameters.AddWithValue("?", ValoreTesto(MotMov))
        CMD.Parameters.AddWithValue("?", ValoreTesto(DaMov))
        CMD.Parameters.AddWithValue("?", ValoreTesto(docMov))
        CMD.Parameters.AddWithValue("?", ValoreTesto(TipMov))
        CMD.Parameters.AddWithValue("?", ValoreTesto(NumAss))
        CMD.Parameters.AddWithValue("?", ValoreTesto(AnnoGest))
        CMD.Parameters.AddWithValue("?", ValoreTesto(CodGrup))
        CMD.Parameters.AddWithValue("?", ValoreTesto(DescrizDoc))
        CMD.Parameters.AddWithValue("?", ValoreTesto(NRicevStra))
        CMD.Parameters.AddWithValue("?", ValoreTesto(OperatoreMov))
        ' The command is attached to the connection after opening, and ExecuteNonQuery needs both.
        ' If the insert throws, the Close below is skipped and the connection stays open until the
        ' next method's opening Close.
        Connessione.Open()
        CMD.Connection = Connessione
        CMD.ExecuteNonQuery()
        Connessione.Close()

    End Sub

    ''' <summary>
    ''' Rewrites all thirteen PrimaNota columns on every row whose Movimento and DataMov equal
    ''' MovimR and DaMovR. Because the key values come from separate variables, a row can be given a
    ''' new movement or date. If several rows share that pair, all of them are changed. If none
    ''' match, nothing happens and no error is raised.
    ''' </summary>
    Public Sub ModificaPrimaNota()

        Connessione.Close()
        Dim CMD4 As OleDbCommand = New OleDbCommand("UPDATE PrimaNota SET PrimaNota.CodiceSocioMov= ? , " & _
                                                    "PrimaNota.Movimento=?, PrimaNota.ImportoMov=?, " & _
                                                    "PrimaNota.MotivoMov=?, PrimaNota.DataMov=?, " & _
                                                    "PrimaNota.DocumentoMov=?, PrimaNota.TipoMov=?, " & _
                                                    "PrimaNota.NumeroAssegno=?, PrimaNota.AnnoGestione=?, " & _
                                                    "PrimaNota.CodiceGruppo=?, PrimaNota.Documento=?, " & _
                                                    "PrimaNota.RicevutaStra=?, PrimaNota.Operatore=?" & _
                                                    " WHERE PrimaNota.Movimento= ? and PrimaNota.DataMov=?")
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CodSocMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(Movim))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(ImMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(MotMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DaMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(docMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(TipMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(NumAss))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(AnnoGest))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CodGrup))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DescrizDoc))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(NRicevStra))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(OperatoreMov))
        ' These two values fill the WHERE placeholders, so they must be added after the thirteen
        ' SET values.
        CMD4.Parameters.AddWithValue("?", ValoreTesto(MovimR))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DaMovR))
        Connessione.Open()
        CMD4.Connection = Connessione
        CMD4.ExecuteNonQuery()
        Connessione.Close()


    End Sub
    ''' <summary>
    ''' Uses the same SET list as ModificaPrimaNota but picks rows by CodiceSocioMov = CodSoc and
    ''' AnnoGestione = annotessera. These are separate variables from CodSocMov and AnnoGest, so the
    ''' matching rows can be moved to another code or year. Every row for that code and year is
    ''' overwritten with the same values.
    ''' </summary>
    Public Sub ModificaPrimaNotaTessera()

        Connessione.Close()
        Dim CMD4 As OleDbCommand = New OleDbCommand("UPDATE PrimaNota SET PrimaNota.CodiceSocioMov= ? , " & _
                                                    "PrimaNota.Movimento=?, PrimaNota.ImportoMov=?, " & _
                                                    "PrimaNota.MotivoMov=?, PrimaNota.DataMov=?, " & _
                                                    "PrimaNota.DocumentoMov=?, PrimaNota.TipoMov=?, " & _
                                                    "PrimaNota.NumeroAssegno=?, PrimaNota.AnnoGestione=?, " & _
                                                    "PrimaNota.CodiceGruppo=?, PrimaNota.Documento=?, " & _
                                                    "PrimaNota.RicevutaStra=?, PrimaNota.operatore=?" & _
                                                    " WHERE PrimaNota.CodiceSocioMov= ? and PrimaNota.AnnoGestione=?")
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CodSocMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(Movim))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(ImMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(MotMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DaMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(docMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(TipMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(NumAss))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(AnnoGest))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CodGrup))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DescrizDoc))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(NRicevStra))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(OperatoreMov))
        ' CodSoc and annotessera select the rows and are not written to any column.
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CodSoc))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(annotessera))
        Connessione.Open()
        CMD4.Connection = Connessione
        CMD4.ExecuteNonQuery()
        Connessione.Close()


    End Sub
    ''' <summary>
    ''' Same SET list as the other PrimaNota updates, but the WHERE is bound to three of the values
    ''' being written, not to separate old-key variables.
    ''' </summary>
    Public Sub ModificaPrimaNotaAttivita()

        Connessione.Close()
        Dim CMD4 As OleDbCommand = New OleDbCommand("UPDATE PrimaNota SET PrimaNota.CodiceSocioMov= ? , " & _
                                                    "PrimaNota.Movimento=?, PrimaNota.ImportoMov=?, " & _
                                                    "PrimaNota.MotivoMov=?, PrimaNota.DataMov=?, " & _
                                                    "PrimaNota.DocumentoMov=?, PrimaNota.TipoMov=?, " & _
                                                    "PrimaNota.NumeroAssegno=?, PrimaNota.AnnoGestione=?, " & _
                                                    "PrimaNota.CodiceGruppo=?, PrimaNota.Documento=?, " & _
                                                    "PrimaNota.RicevutaStra=?, PrimaNota.Operatore=?" & _
                                                    " WHERE PrimaNota.CodiceSocioMov= ? and PrimaNota.Movimento= ? and PrimaNota.DataMov=?")
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CodSocMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(Movim))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(ImMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(MotMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DaMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(docMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(TipMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(NumAss))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(AnnoGest))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CodGrup))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DescrizDoc))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(NRicevStra))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(OperatoreMov))
        ' The WHERE reuses the values just written to CodiceSocioMov, Movimento and DataMov. Only
        ' rows that already hold that code, that movement and that date are changed.
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CodSocMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(Movim))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DaMov))
        Connessione.Open()
        CMD4.Connection = Connessione
        CMD4.ExecuteNonQuery()
        Connessione.Close()


    End Sub
    ''' <summary>
    ''' Reloads the member-name lists on four forms from Soci. Each row is counted, but deceased or
    ''' removed members are not listed. Afterwards InsNomi shows the last code read and the row
    ''' count.
    ''' </summary>
    Public Sub CaricaComboSoci()
        ConnessioneS.Close()
        ' All four combos are cleared first, so a reload replaces their contents instead of
        ' appending to them.
        InsNomi.ComboBox2.Items.Clear()
        InsNomi.ComboBox1.Items.Clear()
        PrimNot.ComboBox3.Items.Clear()
        SITUBAR.ComboBox1.Items.Clear()
        ' Ns counts every row read, including the ones skipped below. With 10 rows, 2 of them
        ' deceased, TextBox25 shows 10 while the combos hold 8 names.
        Ns = 0
        numlib = ""

        Dim CMD1 As OleDbCommand = New OleDbCommand("SELECT * From Soci")
        ConnessioneS.Open()
        CMD1.Connection = ConnessioneS


        rst = CMD1.ExecuteReader()

        While rst.Read()

            ' numcli is overwritten on each row, so after the loop it holds the code of the last
            ' row the reader returned. With no ORDER BY, that order is the provider's. If Soci is
            ' empty, numcli keeps whatever value it had before.
            numcli = rst("CodiceSocio")       'carica numero cliente
            Ns = Ns + 1
            StatoAnag = rst("SituazioneAnag")

            ' These are exact, case-sensitive matches on two values. Any other spelling of
            ' SituazioneAnag is listed.
            If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then
                'non caricarlo nella combolist
            Else
                nomecli = rst("NomeSocio")
                ' Trim lets "-ELIMINATO-" with leading or trailing spaces still be excluded.
                If (Trim(nomecli) = "-ELIMINATO-") Then
                Else
                    InsNomi.ComboBox1.Items.Add(nomecli)
                    InsNomi.ComboBox2.Items.Add(nomecli)
                    PrimNot.ComboBox3.Items.Add(nomecli)
                    SITUBAR.ComboBox1.Items.Add(nomecli)

                End If
            End If

        End While

        ConnessioneS.Close()
        ' The reader is not closed here. Closing the connection ends it, and the next method
        ' reassigns rst.
        InsNomi.TextBox8.Text = numcli
        InsNomi.TextBox25.Text = Ns

        PulisciVariabiliSoci()     'pulizia campi

    End Sub
    ''' <summary>
    ''' Adds one titoli row from twelve module variables in column order. CodiceMov comes from
    ''' Titolo.
    ''' </summary>
    Public Sub ScriviTitoli()

        Connessione.Close()
        Dim CMD As OleDbCommand = New OleDbCommand("INSERT INTO titoli (CodiceMov , NotaMov ,Costo, VoceCostoMov,Automezzo,ObligoTrasporto,ScontoSoci,EtaExtra,ImportoExtra,AnnoEserc,QuotaAcconto,Maggiorazione) VALUES (" & _
                                                    "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);")
        CMD.Parameters.AddWithValue("?", ValoreTesto(Titolo))
        CMD.Parameters.AddWithValue("?", ValoreTesto(DescrTitol))
        CMD.Parameters.AddWithValue("?", ValoreTesto(QuotaTitol))
        CMD.Parameters.AddWithValue("?", ValoreTesto(codGruppoMov))
        CMD.Parameters.AddWithValue("?", ValoreTesto(MezTrasp))
        CMD.Parameters.AddWithValue("?", ValoreTesto(OblMezzo))
        CMD.Parameters.AddWithValue("?", ValoreTesto(ScontSocio))
        CMD.Parameters.AddWithValue("?", ValoreTesto(ExtEta))
        CMD.Parameters.AddWithValue("?", ValoreTesto(ExtImporto))
        CMD.Parameters.AddWithValue("?", ValoreTesto(AnnoEsercizio))
        CMD.Parameters.AddWithValue("?", ValoreTesto(QuoAccEve))
        CMD.Parameters.AddWithValue("?", ValoreTesto(MaggiorCam))
        Connessione.Open()
        CMD.Connection = Connessione
        CMD.ExecuteNonQuery()
        Connessione.Close()

    End Sub
    ''' <summary>
    ''' Rewrites the titoli row whose CodiceMov equals the code currently shown in
    ''' Contr_Soci.Label28. Because the old code comes from the form and the new one from Titolo,
    ''' the code itself can be renamed. The label must still hold the old code when this runs.
    ''' </summary>
    Public Sub ModificaTitoli()
        titolovecc = Contr_Soci.Label28.Text
        Connessione.Close()
        Dim CMD4 As OleDbCommand = New OleDbCommand("UPDATE titoli SET titoli.CodiceMov= ?, " & _
                                                    "titoli.NotaMov= ? , titoli.Costo= ? , " & _
                                                    "titoli.VoceCostoMov= ? , titoli.Automezzo = ? , " & _
                                                    "titoli.ObligoTrasporto = ? , titoli.ScontoSoci = ? , " & _
                                                    "titoli.EtaExtra = ? , titoli.ImportoExtra = ? , titoli.AnnoEserc = " & _
                                                    "? , titoli.QuotaAcconto = ? , titoli.Maggiorazione = ? " & _
                                                    "WHERE titoli.CodiceMov= ?")
        CMD4.Parameters.AddWithValue("?", ValoreTesto(Titolo))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DescrTitol))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(QuotaTitol))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(codGruppoMov))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(MezTrasp))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(OblMezzo))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(ScontSocio))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(ExtEta))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(ExtImporto))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(AnnoEsercizio))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(QuoAccEve))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(MaggiorCam))
        ' The old code is added last because its placeholder is in the WHERE, after the twelve SET
        ' placeholders.
        CMD4.Parameters.AddWithValue("?", ValoreTesto(titolovecc))
        Connessione.Open()
        CMD4.Connection = Connessione
        CMD4.ExecuteNonQuery()
        Connessione.Close()

    End Sub
    ''' <summary>
    ''' Adds every VoceCostoMov value from VoceMov to InsNote.ComboBox1.
    ''' </summary>
    Public Sub LeggiVoceMovimenti()

        Connessione.Close()
        Dim CMD As OleDbCommand = New OleDbCommand("SELECT * From VoceMov")
        Connessione.Open()
        CMD.Connection = Connessione
        rst = CMD.ExecuteReader()
        While rst.Read
            ' CodeUni is overwritten on each row and ends holding the last row's CodiceUnico.
            CodeUni = rst("CodiceUnico")
            Voce = rst("VoceCostoMov")
            ' Nothing here clears the combo, so entries are appended after anything it already
            ' holds.
            InsNote.ComboBox1.Items.Add(Voce)

        End While
        Connessione.Close()
    End Sub
    ''' <summary>
    ''' Fills Contr_Soci.ComboBox1 and ListBox1 with the same names from Soci, skipping deceased
    ''' members. Both controls are cleared first, so they stay in step with each other.
    ''' </summary>
    Public Sub CaricaListaSoci()

        ConnessioneS.Close()

        Contr_Soci.ComboBox1.Items.Clear()
        Contr_Soci.ListBox1.Items.Clear()

        Dim CMD1 As OleDbCommand = New OleDbCommand("SELECT * From Soci")
        ConnessioneS.Open()
        CMD1.Connection = ConnessioneS

        rst = CMD1.ExecuteReader()

        While rst.Read()

            numcli = rst("CodiceSocio")       'carica numero cliente

            StatoAnag = rst("SituazioneAnag")

            If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then
                'non caricarlo nella combolist
            Else
                nomecli = rst("NomeSocio")

                ' The exclusion here is a name exactly equal to "-", with no Trim, which differs
                ' from the "-ELIMINATO-" rule in CaricaComboSoci.
                If nomecli = "-" Then
                Else

                    Contr_Soci.ComboBox1.Items.Add(nomecli)
                    Contr_Soci.ListBox1.Items.Add(nomecli)

                End If
            End If
        End While
        ' The reader is closed before the connection.
        rst.Close()
        ConnessioneS.Close()

    End Sub

    ''' <summary>
    ''' Adds one ContoCorrente row from five module variables. The column names are written as they
    ''' exist in the table, and the INSERT must keep them exactly as they are.
    ''' </summary>
    Public Sub ScriviContoCorrente()

        Connessione.Close()
        Dim CMD As OleDbCommand = New OleDbCommand("INSERT INTO ContoCorrente (DataMovContoC , MovimentoConto, ImpoertMovContoC, Assegno, AnnoGestioneCont) VALUES (" & _
                                                   "?, ?, ?, ?, ?);")
        CMD.Parameters.AddWithValue("?", ValoreTesto(DaMovCont))
        CMD.Parameters.AddWithValue("?", ValoreTesto(MovimCont))
        CMD.Parameters.AddWithValue("?", ValoreTesto(ImMovCont))
        CMD.Parameters.AddWithValue("?", ValoreTesto(NumAssCont))
        CMD.Parameters.AddWithValue("?", ValoreTesto(AnnoGestCont))
        Connessione.Open()
        CMD.Connection = Connessione
        CMD.ExecuteNonQuery()
        Connessione.Close()


    End Sub


    ''' <summary>
    ''' Adds one TessereAffiliazione row from twelve module variables. Only this insert and the
    ''' matching update in ModificaTessereAffiliazione write to this table.
    ''' </summary>
    Public Sub ScriviTessereAffiliazione()
        Connessione.Close()
        Dim CMD As OleDbCommand = New OleDbCommand("INSERT INTO TessereAffiliazione (Data_Ritiro,Numero_Blocco,Numero_Inizio,Numero_Fine, Numero_Tessere,Anno_Tessera,Costo_Tessera,CostoTot_Tessera,DataMaggCosto,ImportoMagg,ImportoDetraz,ImportoPremio ) values (" & _
                                                        "? , ? , ? , ? , ? , ? , ? , ?, ?, ?, ?, ?);")
        CMD.Parameters.AddWithValue("?", ValoreTesto(DataRitiro))
        CMD.Parameters.AddWithValue("?", ValoreTesto(NumeroBlocco))
        CMD.Parameters.AddWithValue("?", ValoreTesto(NumeroInizio))
        CMD.Parameters.AddWithValue("?", ValoreTesto(NumeroFine))
        CMD.Parameters.AddWithValue("?", ValoreTesto(NumeroTessere))
        CMD.Parameters.AddWithValue("?", ValoreTesto(AnnoTesseramento))
        CMD.Parameters.AddWithValue("?", ValoreTesto(CostTessAff))
        CMD.Parameters.AddWithValue("?", ValoreTesto(CostoTotaleTessera))
        CMD.Parameters.AddWithValue("?", ValoreTesto(DatMagCost))
        CMD.Parameters.AddWithValue("?", ValoreTesto(ImpMag))
        CMD.Parameters.AddWithValue("?", ValoreTesto(ImpDetr))
        CMD.Parameters.AddWithValue("?", ValoreTesto(ImpPremio))
        Connessione.Open()
        CMD.Connection = Connessione
        CMD.ExecuteNonQuery()
        Connessione.Close()


    End Sub
    ''' <summary>
    ''' Rewrites the TessereAffiliazione rows that match the current year and block number. Every
    ''' matching row receives the same twelve values. If there are none, nothing changes.
    ''' </summary>
    Public Sub ModificaTessereAffiliazione()

        Connessione.Close()
        Dim CMD4 As OleDbCommand = New OleDbCommand("UPDATE TessereAffiliazione SET TessereAffiliazione.Data_Ritiro= ?," & _
                                                    "TessereAffiliazione.Numero_Blocco=?, " & _
                                                    "TessereAffiliazione.Numero_Inizio=?, " & _
                                                    "TessereAffiliazione.Numero_Fine=?, " & _
                                                    "TessereAffiliazione.Numero_Tessere=?, " & _
                                                    "TessereAffiliazione.Anno_Tessera=?, " & _
                                                    "TessereAffiliazione.Costo_Tessera=?, " & _
                                                    "TessereAffiliazione.CostoTot_Tessera=?," & _
                                                    "TessereAffiliazione.DataMaggCosto=?, " & _
                                                    "TessereAffiliazione.ImportoMagg=?, " & _
                                                    "TessereAffiliazione.ImportoDetraz=?, " & _
                                                    "TessereAffiliazione.ImportoPremio=? " & _
                                                    "WHERE TessereAffiliazione.Anno_Tessera=? and Trim(TessereAffiliazione.Numero_Blocco)=?")
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DataRitiro))
        ' The SET writes NumeroBlocco trimmed, and the WHERE compares it trimmed with the trimmed
        ' stored value. AnnoTesseramento is used in both parts, so this call cannot
        ' move a batch to another year.
        CMD4.Parameters.AddWithValue("?", ValoreTesto(Trim$(NumeroBlocco)))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(NumeroInizio))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(NumeroFine))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(NumeroTessere))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(AnnoTesseramento))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CostTessAff))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(CostoTotaleTessera))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(DatMagCost))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(ImpMag))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(ImpDetr))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(ImpPremio))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(AnnoTesseramento))
        CMD4.Parameters.AddWithValue("?", ValoreTesto(Trim$(NumeroBlocco)))

        Connessione.Open()
        CMD4.Connection = Connessione
        CMD4.ExecuteNonQuery()
        Connessione.Close()

    End Sub
    ''' <summary>
    ''' Finds which range in ElencoBlocc contains the number in NumeAss. It records the range's
    ''' start in NumBloc and writes it into the TextBox24 of the form named by provenienza. Blocc
    ''' ends as "OK" if any range matched and "KO" otherwise, and callers can test it after the
    ''' call.
    ''' </summary>
    Public Sub ControlloArchivioAssegni()
        ' Apre la tabella ElencoBlocchi
        Connessione.Close()
        ' The default is set before the query, so a table with no rows, or no matching range,
        ' leaves "KO".
        Blocc = "KO"
        ' The number is read from NumeAss, which controllamovass also overwrites. The result
        ' depends on which of the two methods ran last.
        numeroassegno = NumeAss

        ' Only a failure to query the table jumps to the offer to create the tables. Any other
        ' error closes the connection and is passed on.
        On Error GoTo 2
        Dim CMDNB As OleDbCommand = New OleDbCommand("SELECT * From ElencoBlocc")
        Connessione.Open()
        CMDNB.Connection = Connessione
        On Error GoTo 1
        rst = CMDNB.ExecuteReader()
        On Error GoTo 2
        While rst.Read()
            NumCC = rst("ContoCor")
            NIBloc = rst("NumIni")
            NFBloc = rst("Numfin")
            ' Val reads leading digits and gives 0 for text without them. Both bounds are
            ' inclusive. For NumeAss "1234" and a row with NumIni "1200" and Numfin "1249", the
            ' test passes and NumBloc becomes "1200".
            If Val(numeroassegno) >= Val(NIBloc) And Val(numeroassegno) <= Val(NFBloc) Then
                NumBloc = NIBloc
                Blocc = "OK"
                ' The loop stops only when provenienza matches one of the four values. With any
                ' other value it keeps reading, and a later matching range overwrites NumBloc.
                If provenienza = "ATTIVITA" Then
                    ListaFreg.TextBox24.Text = NumBloc
                    Exit While
                End If
                If provenienza = "insepag" Then
                    Scadenzario.TextBox24.Text = NumBloc
                    Exit While
                End If
                If provenienza = "TUTTI" Then
                    PrimNot.TextBox24.Text = NumBloc
                    Exit While
                End If
                If provenienza = "TESSERE" Then
                    GestTessAff.TextBox24.Text = NumBloc
                    Exit While
                End If
            End If
        End While
        Connessione.Close()
        ' Exit Sub keeps the success path out of the error handlers below.
        Exit Sub

2:
        Connessione.Close()
        Throw Err.GetException()

1:
        ' Reached only when ExecuteReader fails. Answering Yes creates both the ElencoBlocc-side
        ' table and the MovimentiAssegni table. Answering No returns with Blocc still "KO".
        Connessione.Close()
        risposta = MsgBox("TABELLA MOVIMENTIASSEGNI NON ESISTE" & Chr(13) & _
               "              VUOI CREARLA ADESSO ? ", MsgBoxStyle.YesNo, " TABELLA ASSEGNI ")
        If risposta = MsgBoxResult.Yes Then
            AggiungiTabElencoAssegni()
            AggiungiTabMovimAssegni()

        End If
    End Sub
    ''' <summary>
    ''' Scans MovimentiAssegni rows for block NumBloc and leaves in UltimoAssegno the number with
    ''' the largest numeric value.
    ''' </summary>
    Public Sub controllamovass()
        ' Apre la tabella Movimenti assegni
        On Error GoTo 2
        ' MassimoAss starts at 0, so only numbers whose Val is above 0 can set UltimoAssegno.
        Dim MassimoAss As Double
        Connessione.Close()
        Dim CMDSER As OleDbCommand = New OleDbCommand("SELECT * From MovimentiAssegni Where MovimentiAssegni.NumeroBloc=?")
        ' The block number is sent as text, so it must match the stored NumeroBloc as the database
        ' compares it.
        CMDSER.Parameters.AddWithValue("?", ValoreTesto(NumBloc))
        Connessione.Open()
        CMDSER.Connection = Connessione
        On Error GoTo 1
        rst = CMDSER.ExecuteReader()
        On Error GoTo 2
        While rst.Read()
            NumBloc = rst("NumeroBloc")
            ' NumeAss is overwritten on each row and ends as the last row read, not the highest.
            ' ControlloArchivioAssegni later reads NumeAss.
            NumeAss = rst("numeroass")

            ' Each number is compared with the highest so far. Rows 101, 105, 103 leave
            ' UltimoAssegno at 105, and 101, 109, 103, 104 leave it at 109. With no rows it keeps
            ' its earlier value.
            If Val(NumeAss) > MassimoAss Then
                UltimoAssegno = NumeAss
                MassimoAss = Val(NumeAss)
            End If
        End While
        Connessione.Close()
        Exit Sub

2:
        Connessione.Close()
        Throw Err.GetException()

1:
        ' Reached only when the query fails. Answering Yes creates just MovimentiAssegni, and the
        ' scan is not rerun.
        Connessione.Close()
        risposta = MsgBox("TABELLA MOVIMENTIASSEGNI NON ESISTE" & Chr(13) & _
               "              VUOI CREARLA ADESSO ? ", MsgBoxStyle.YesNo, " TABELLA ASSEGNI ")
        If risposta = MsgBoxResult.Yes Then
            AggiungiTabMovimAssegni()

        End If
    End Sub

End Module
