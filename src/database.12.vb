' Saves ledger and bank-account movements held in shared module variables, looks up Italian
' municipalities in an embedded semicolon-separated resource, and reloads one activity record from
' the database into shared variables. The two insert methods share ConnessioneP and each closes,
' opens and closes it again around a single parameterised INSERT. The municipality lookup
' normalises the search word, scans the resource lines and then either fills single-city variables
' or fills the list box of the form selected by Azione. The activity lookup reads through
' ConnessioneS but never opens or closes that connection.
Imports System.Data.OleDb
Partial Module DataBase

    Public Sub Scrivi_PrimNotaAnno()
        ' Closing first means the Open below will not fail if an earlier caller left the
        ' connection open.
        ConnessioneP.Close()

        ' Apostrophes in the reason text are turned into spaces before saving.
        MotMov = Replace(MotMov, "'", " ")

        Dim dbExport As OleDbCommand
        dbExport = New OleDbCommand("INSERT INTO PrimaNota (CodiceSocioMov , Movimento, ImportoMov, MotivoMov, DataMov, DocumentoMov, TipoMov, NumeroAssegno, AnnoGestione, CodiceGruppo, Documento,RicevutaStra,Operatore) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);")
        ' OLE DB binds "?" placeholders by position, so this array must follow the same order as
        ' the 13 columns above. A Nothing value is stored as an empty string.
        For Each valore As String In {CodSocMov, Movim, ImMov, MotMov, DaMov, docMov, TipMov, NumAss, AnnoGest, CodGrup, DescrizDoc, NRicevStra, OperatoreMov}
            dbExport.Parameters.AddWithValue("?", If(valore, ""))
        Next
        ConnessioneP.Open()

        dbExport.Connection = ConnessioneP
        dbExport.ExecuteNonQuery()
        ConnessioneP.Close()

    End Sub
    Public Sub ScriviContoCorrenteanno()
        ConnessioneP.Close()

        Dim dbExport As OleDbCommand
        dbExport = New OleDbCommand("INSERT INTO ContoCorrente (DataMovContoC , MovimentoConto, ImpoertMovContoC, Assegno, AnnoGestioneCont) VALUES (?, ?, ?, ?, ?);")
        ' Same positional binding as the ledger insert: the five values must match the five listed
        ' columns in order.
        For Each valore As String In {DaMovCont, MovimCont, ImMovCont, NumAssCont, AnnoGestCont}
            dbExport.Parameters.AddWithValue("?", If(valore, ""))
        Next
        ConnessioneP.Open()

        dbExport.Connection = ConnessioneP
        dbExport.ExecuteNonQuery()
        ConnessioneP.Close()

    End Sub
    Public Sub TrovadatiComune()

        Dim arr(10000)
        Dim righe
        Dim Nome(10000), Sesso(10000), DataN(10000), ProvN(10000), Resin(10000) As Object
        Dim i, j, k
        Dim tar As String

        Dim ncomauto(10000), prcomauto(10000), ccomauto(10000) As Object


        ' kz counts matching lines and is shared, so callers can read how many results the last
        ' search found.
        kz = 0
        If ParoladiRicerca = "" Then
            Exit Sub
        Else
            ' A numeric search word is left exactly as typed.
            If Val(ParoladiRicerca) > 0 Then
            Else
                ' Two- or three-letter words are made uppercase. Longer ones are lowercased, then
                ' recased by word count: "alfa beta" becomes "Alfa Beta", and "alfa beta gamma"
                ' becomes "Alfa beta Gamma". Four or more words stay lowercase.
                If Len(ParoladiRicerca) = 2 Or Len(ParoladiRicerca) = 3 Then
                    ParoladiRicerca = UCase(ParoladiRicerca)
                Else
                    ParoladiRicerca = LCase(ParoladiRicerca)
                    elem = Split(ParoladiRicerca, " ")
                    NumElem = UBound(elem)
                    If ParoladiRicerca = "http://www.comuni-italiani.it" Then GoTo i01
                    If NumElem < 2 Then ParoladiRicerca = StrConv(ParoladiRicerca, VbStrConv.ProperCase)
                    If NumElem = 2 Then
                        i = UCase(Chr(Asc(elem(0).ToString))) + LCase(Mid$(elem(0), 2))
                        j = LCase(elem(1).ToString)
                        k = UCase(Chr(Asc(elem(2).ToString))) + LCase(Mid$(elem(2), 2))
                        ParoladiRicerca = i & " " & j & " " & k
                    End If
                End If
            End If
        End If

i01:
        If ParoladiRicerca = "http://www.comuni-italiani.it" Then
            tar = ";" + ParoladiRicerca + "/"
        Else
            ' Putting a semicolon on both sides makes the match cover a whole middle field, not
            ' part of a longer name. The full-list marker ends with "/" instead, because of how it
            ' appears in the resource lines.
            tar = ";" + ParoladiRicerca + ";"
        End If

        ' se trova la parola esatta viene visualizzata la riga
        Dim q As Object
        q = My.Resources.listacomuni
        righe = Split(q, vbCrLf)

        Dim ii As Integer
        For ii = 0 To righe.GetUpperBound(0)

            If righe(ii).Contains(tar) Then
                Debug.WriteLine(righe(ii))
                arrFlds = Split(righe(ii), ";")
                kz += 1
                ' Results are stored from index 1, so the 10001-slot arrays can hold up to 10000
                ' matches.
                arr(kz) = arrFlds(0)
                prcomauto(kz) = arrFlds(1)
                ncomauto(kz) = arrFlds(2)
                Nome(kz) = arrFlds(3)
                Sesso(kz) = arrFlds(4)
                ccomauto(kz) = arrFlds(5)
                DataN(kz) = arrFlds(6)
                ProvN(kz) = arrFlds(7)
                Resin(kz) = arrFlds(8)
                ' Only the full-list load fills the picker; single lookups would add duplicates.
                If ParoladiRicerca = "http://www.comuni-italiani.it" Then CODFIS.ComboBox1.Items.Add(prcomauto(kz))

            End If

        Next ii

        ' With exactly one match, arrFlds still holds that line's fields, so they can be read
        ' straight from it.
        If kz = 1 Then
            capcit = arrFlds(5)
            nomecitta = UCase(arrFlds(1))
            provcitta = UCase(arrFlds(2))
            If Azione = "NOMINATIVI" Then
                nomecit = UCase(arrFlds(1))
                codicitta = UCase(arrFlds(6))
            End If

        Else

            If Azione = "PERSONAL" Then
                Personaliz.ListBox1.Items.Clear()
                Dim i1 As Integer
                For i1 = 1 To kz
                    ' Each list entry has the form "field1-field2-field5" of the matched line.
                    w = prcomauto(i1) & "-" & ncomauto(i1) & "-" & ccomauto(i1)
                    Personaliz.ListBox1.Items.Add(w)
                Next i1
            End If

            '' soci_iscritti
            If Azione = "SOCI" Then
                InsNomi.ListBox1.Items.Clear()
                Dim i3 As Integer
                For i3 = 1 To kz
                    w = prcomauto(i3) & "-" & ncomauto(i3) & "-" & ccomauto(i3)
                    InsNomi.ListBox1.Items.Add(w)
                Next i3
            End If

            If Azione = "CONTRIBUTI" Then
                Contr_Soci.ListBox1.Items.Clear()
                Dim i5 As Integer
                For i5 = 1 To kz
                    w = prcomauto(i5) & "-" & ncomauto(i5) & "-" & ccomauto(i5)
                    Contr_Soci.ListBox1.Items.Add(w)
                Next i5
            End If

            If ModuloVariabili.k > 0 Then
                For X = 1 To ModuloVariabili.k
                    w = arr(X) & ";" & prcomauto(X) & ";" & ncomauto(X) & ";" & Nome(X) & ";" & Sesso(X) & ";" & ccomauto(X) & ";" & DataN(X) & ";" & ProvN(X) & ";" & Resin(X)
                Next
            End If
        End If
    End Sub
    Public Sub Cercacontrmese()
        Pulisce_var_attiv()
        Dim cmd As OleDbCommand

        ' Filters on year and activity code. The parameters are added in the same order as the two
        ' placeholders.
        cmd = New OleDbCommand("SELECT * From Attivita Where Attivita.AnnoAttiv=? and Attivita.CodiceAttiv=?")
        cmd.Parameters.AddWithValue("?", Trim(AnnoAtt))
        cmd.Parameters.AddWithValue("?", If(CStr(at), ""))
        provenienza = ""
        cmd.Connection = ConnessioneS
        ' ConnessioneS must already be open, because this method never opens it.
        rst = cmd.ExecuteReader
        ' Every returned row overwrites the same shared variables, so if several rows match, the
        ' last one read is kept.
        While rst.Read = True
            ' at is reset to the numeric value of the code that was read.
            AnnoAtt = rst("AnnoAttiv") : CdAtt = rst("CodiceAttiv") : at = Val(CdAtt) : DsAtt = rst("DescrizAttiv")
            NmIstr = rst("NomeIstrutt") : RsIstr = rst("ResidIstrutt") : CtIstr = rst("CittaIstrutt") : CfIstr = rst("CodFiscIstrutt") : IvIstr = rst("CodIVAIstrutt") : IbIstr = rst("IBANIstrutt")
            CosAtt(1) = rst("CostoAttiv1") : CosAtt(2) = rst("CostoAttiv2") : CosAtt(3) = rst("CostoAttiv3") : CosAtt(4) = rst("CostoAttiv4") : CosAtt(5) = rst("CostoAttiv5") : CosAtt(6) = rst("CostoAttiv6") : CosAtt(7) = rst("CostoAttiv7") : CosAtt(8) = rst("CostoAttiv8")
            ContCent(1) = rst("ContrCentro1") : ContCent(2) = rst("ContrCentro2") : ContCent(3) = rst("ContrCentro3") : ContCent(4) = rst("ContrCentro4") : ContCent(5) = rst("ContrCentro5") : ContCent(6) = rst("ContrCentro6") : ContCent(7) = rst("ContrCentro7") : ContCent(8) = rst("ContrCentro8")
        End While
        rst.Close()
    End Sub
End Module
