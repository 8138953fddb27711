Partial Module DataBase

    Public Sub controlladate()


        d = Now
        dd = d.Date
        dataoggi = d.Date
        Statistic.puliscitext()

        ' Closing first lets the Open below succeed even if the connection was left open.
        ConnessioneS.Close()
        'Calcolo gli anni precedenti ad oggi


        AnnoControl(1) = d.Year - 4
        Statistic.Label3.Text = AnnoControl(1)
        AnnoControl(2) = d.Year - 3
        Statistic.Label14.Text = AnnoControl(2)
        AnnoControl(3) = d.Year - 2
        Statistic.Label15.Text = AnnoControl(3)
        AnnoControl(4) = d.Year - 1
        Statistic.Label16.Text = AnnoControl(4)
        AnnoControl(5) = d.Year
        Statistic.Label17.Text = AnnoControl(5)

        '   inizializzo le variabili per il calcolo

        For index = 1 To 5
            ' The counters are reset here, otherwise a second run would add to the previous
            ' totals.
            nuis(index) = 0
            NuTe(index) = 0
            Deced(index) = 0
        Next


        For index = 1 To 5

            Iscri(index) = 0
            Uom(index) = 0
            Don(index) = 0
            SocNC(index) = 0
            soc(index) = 0
            DeceN(index) = 0

        Next
        RigA = 0
        soci = 0
        Totiscr = 0
        TotDon = 0
        TotUom = 0
        DecVec = 0
        DeceN(0) = 0
        at = 0
        soc1 = 0
        ate = 1
        AnTes = 0
        etatotale = 0
        SocVec = 0
        ConnessioneS.Close()
        ' leggo la tabella 
        Dim cmdS = New System.Data.OleDb.OleDbCommand("SELECT * From Soci")

        ConnessioneS.Open()
        cmdS.Connection = ConnessioneS

        rst = cmdS.ExecuteReader

        Do While rst.Read() = True ' se è possibile fare almeno una lettura si entra nel ciclo 

            ' (Esegue il ciclo While fino a che non raggiunge la fine del recordset.)
            numcli = rst.Item("CodiceSocio")
            nomecli = rst.Item("NomeSocio")

            ' Rows named "-" are skipped entirely and not counted in soci.
            If (nomecli = "-") Then GoTo SocioGo


            Annotess = rst.Item("annotessera")
            datrinnovo = rst.Item("DataRinnovo")
            StatoAnag = rst.Item("SituazioneAnag")
            datnasccli = rst.Item("DataNascita")
            CodFisCli = rst.Item("CodFisSocio")
            CompagnoSoc = rst.Item("NomeCompagno")


            soci = Val(soci) + 1
            AnnoDec = ""
            at = 0
            ' se lo stato anagrafico e' deceduto imposta il flag per interrogare le letture
            ' No cerco sempre nella tabella tessere
            If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then
                If CompagnoSoc <> "-" And CompagnoSoc <> "" Then
                    Lung = Len(CompagnoSoc)
                    If Lung >= 4 Then

                        lung1 = Lung - 3
                    End If
                    ' The last four characters of NomeCompagno are read as the year of death. For
                    ' a 10-character value, lung1 is 7, so characters 7 to 10 are taken.
                    AnnoDec = Mid(CompagnoSoc, lung1, 4)

                    ' A member who died before the oldest of the five years is counted only in
                    ' DecVec. The member is then skipped, with no card or age statistics.
                    If Val(AnnoDec) < AnnoControl(1) Then
                        DecVec = DecVec + 1
                        Statistic.TextBox50.Text = DecVec

                        GoTo SocioGo
                    End If
                End If
            Else
            End If

            CODICE = numcli

            Dim cmdS1 = New System.Data.OleDb.OleDbCommand("SELECT * From tessere Where tessere.CodiceTesSocio=?")
            cmdS1.Parameters.AddWithValue("?", Trim(CODICE))
            cmdS1.Connection = ConnessioneS


            rst2 = cmdS1.ExecuteReader

            Do While rst2.Read() ' se è possibile fare almeno una lettura si entra nel ciclo 


                CodSoc = rst2("CodiceTesSocio")
                annotessera = rst2("AnnoTessera")
                DataRinn = rst2("DataRinnovoTes")
                NumTessAff = rst2("TesseraAff")

                ' Cards marked TesseraAff "NO" are ignored.
                If (NumTessAff = "NO") Then GoTo AvanzaSocio


                AnTes = annotessera


                annotesseraV = annotessera
                y = 0

                If Val(annotessera) >= Val(AnnoControl(1)) Then


                    ' y is the column from 1 (oldest year) to 5 (current year) for the card's
                    ' year. It stays 0 when no year matches, and then the card is not classified.
                    If Val(annotessera) = Val(AnnoControl(1)) Then y = 1
                    If Val(annotessera) = Val(AnnoControl(2)) Then y = 2
                    If Val(annotessera) = Val(AnnoControl(3)) Then y = 3
                    If Val(annotessera) = Val(AnnoControl(4)) Then y = 4
                    If Val(annotessera) = Val(AnnoControl(5)) Then y = 5

                    soc(y) = Val(soc(y)) + 1

                    If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then

                        If Val(AnnoDec) = Val(AnnoControl(y)) Then
                            Deced(y) = Val(Deced(y)) + 1
                            at = y
                        End If

                    End If
                End If
                If y > 0 And datrinnovo <> "-" Then

                    ' A card whose year and renewal date equal the member's own values counts in
                    ' NuTe. A card with a different year and a later renewal date counts in nuis. A
                    ' member with no renewal date ("-") is not classified.
                    If Val(Annotess) = Val(annotessera) And CDate(DataRinn) = CDate(datrinnovo) Then
                        NuTe(y) = NuTe(y) + 1
                    ElseIf Val(Annotess) <> Val(annotessera) And CDate(DataRinn) > CDate(datrinnovo) Then
                        nuis(y) = nuis(y) + 1

                    ElseIf Val(Annotess) > Val(annotessera) And CDate(DataRinn) > CDate(datrinnovo) Then
                        nuis(y) = nuis(y) + 1

                    Else
                        SocNC(y) = SocNC(y) + 1
                        MsgBox(" Non Classificato : " & numcli & " - " & nominativo & Chr(13) & datates & " - " & annotessera & Chr(13) & Annotess & " - " & datates, vbOKOnly)
                        If Val(Annotess) > Val(annotessera) And CDate(DataRinn) = CDate(datrinnovo) Then
                            numcli = Statistic.TextBox30.Text
                            Annotess = Statistic.TextBox33.Text
                            datrinnovo = CDate(datates).AddDays(1)
                            ModificaSociD()


                        End If
                    End If
                End If


AvanzaSocio:
            Loop
            If StatoAnag = "DECEDUTO" Or StatoAnag = "DECEDUTA" Then
                ' When at is 0, no card fell in the year of death. The death goes to DeceN of that
                ' year (to DeceN(0) when the year is missing or outside the five), and the member
                ' is left out of the age and sex totals.
                If at = 0 Then
                    y = 0
                    For index = 1 To 5
                        If Val(AnnoDec) = Val(AnnoControl(index)) Then
                            y = index
                        End If
                    Next
                    DeceN(y) = Val(DeceN(y)) + 1
                    GoTo SocioGo
                End If

            End If

            nominativo = nomecli
            datates = datrinnovo
            If datates = "-" Then datates = ""
            AnRin = Val(Annotess)
            If datnasccli <> "" And datnasccli <> "-" Then


                Dim datENPL As DateTime = DateTime.Parse(datnasccli)
                Dim dataporta As Date = Now
                etacli = etaAnni(datENPL, dataporta.Date)

            Else
                ' A member without a birth date is left out of the age and sex figures.
                GoTo SocioGo
            End If
            etatotale = etatotale + etacli

            If CodFisCli <> "" And CodFisCli <> "-" Then
                ' Characters 10 and 11 of the tax code hold the day of birth, and 40 is added for
                ' women. So a value of 40 or more counts as female, for example "41" means a woman
                ' born on the 1st.
                nfisc = Mid(CodFisCli, 10, 2)
            Else
                nfisc = ""
            End If



            ' The age bands are under 65, 65 to 74, 75 to 84, and 85 or over.
            If etacli < 65 Then X = 1
            If etacli >= 65 And etacli < 75 Then X = 2
            If etacli >= 75 And etacli < 85 Then X = 3
            If etacli >= 85 Then X = 4
            Iscri(X) = Iscri(X) + 1
            Totiscr = Totiscr + 1

            If Val(nfisc) >= 40 Then
                Don(X) = Don(X) + 1
                TotDon = TotDon + 1
            End If
            If nfisc <> "" And Val(nfisc) < 40 Then
                Uom(X) = Uom(X) + 1
                TotUom = TotUom + 1
            End If


SocioGo:
        Loop
        Statistic.TextBox30.Text = numcli
        Statistic.TextBox31.Text = nominativo
        Statistic.TextBox32.Text = datates
        Statistic.TextBox33.Text = annotessera
        Statistic.TextBox34.Text = Annotess
        Statistic.TextBox35.Text = datates
        ConnessioneS.Close()
        CONTANOSOCI()
        TABELLA_STATIST()
        Azione = "SOCI"
        led.Hide()
    End Sub


End Module
